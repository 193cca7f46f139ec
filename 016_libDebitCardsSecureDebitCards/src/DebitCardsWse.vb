Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization
Imports Microsoft.Web.Services2


''' <summary>
''' The binding name and namespace group every operation below under one service binding, and the
''' same namespace appears again as RequestNamespace and ResponseNamespace on each operation, so the
''' three must be changed together. DebuggerStepThrough makes the debugger step over these thin
''' wrappers instead of into them. DesignerCategory("code") makes Visual Studio open the class as
''' plain code rather than on a component designer surface.
''' </summary>
<System.Web.Services.WebServiceBindingAttribute(Name:="DebitCardsSoap", [Namespace]:="https://debitservice.example/SecureService/DebitCards"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class DebitCardsWse
    Inherits Microsoft.Web.Services2.WebServicesClientProtocol
    
    ''' <summary>
    ''' MyBase.New runs before anything else, so the inherited client protocol and its default
    ''' settings exist before this constructor assigns the endpoint.
    ''' </summary>
    Public Sub New()
        MyBase.New
        ' Every new instance starts out aimed at a fixed endpoint on the local machine. Url is a
        ' public inherited property that is read each time a request is built, so a caller that
        ' needs another server sets it after construction and before the first call.
        Me.Url = "https://localhost/SecureService/DebitCards.asmx"
    End Sub
    
    ''' <summary>
    ''' The first attribute argument is the SOAP action sent with the request, and it is what
    ''' separates this operation from its numbered variants. With Literal use and Bare parameters,
    ''' each argument goes straight into the SOAP body as its own element named after the parameter,
    ''' with no wrapper element named after the operation. Renaming a parameter here therefore
    ''' changes the XML the server receives. The base64Binary attributes state the schema type under
    ''' which the three byte arrays are written as base64 text.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://debitservice.example/SecureService/DebitCards/ChangeDebitCardInformation", RequestNamespace:="https://debitservice.example/SecureService/DebitCards", ResponseNamespace:="https://debitservice.example/SecureService/DebitCards", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function ChangeDebitCardInformation(ByVal DebitLibrary As Integer, ByVal SiteCode As String, ByVal CardNumber As String, ByVal LastName As String, ByVal FirstName As String, ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal State As String, ByVal Zip As String, ByVal SSN As String, ByVal PhoneNumber As String, ByVal Status As Integer, ByVal SecurityToken1 As String, ByVal IsEncryptedSwipe As Boolean, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal EncryptedTrack1() As Byte, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal EncryptedTrack2() As Byte, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal KSN() As Byte) As clWSDebitRelease
        ' Invoke finds this method by the name string and matches the array against its parameter
        ' list by position, so the 18 values must stay in declaration order. For example, swapping
        ' LastName and FirstName in the array would send each name under the other's element. A
        ' SOAP fault from the server surfaces here as an exception, not as a return value.
        Dim results() As Object = Me.Invoke("ChangeDebitCardInformation", New Object() {DebitLibrary, SiteCode, CardNumber, LastName, FirstName, Address1, Address2, City, State, Zip, SSN, PhoneNumber, Status, SecurityToken1, IsEncryptedSwipe, EncryptedTrack1, EncryptedTrack2, KSN})
        ' results(0) holds the deserialized return element. No parameter is ByRef, so nothing
        ' follows it in the array. CType to a class type passes Nothing through unchanged, so
        ' callers need to allow for a Nothing result rather than expect an exception.
        Return CType(results(0),clWSDebitRelease)
    End Function
    
    ''' <summary>
    ''' Takes the same 18 request values followed by callback and asyncState. BeginInvoke looks up
    ''' ChangeDebitCardInformation by name and uses its attributes, which is why the base64Binary
    ''' markings need not be repeated on these parameters. callback runs when the reply is ready,
    ''' and asyncState comes back on the returned IAsyncResult for the caller's own bookkeeping.
    ''' </summary>
    Public Function BeginChangeDebitCardInformation(ByVal DebitLibrary As Integer, ByVal SiteCode As String, ByVal CardNumber As String, ByVal LastName As String, ByVal FirstName As String, ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal State As String, ByVal Zip As String, ByVal SSN As String, ByVal PhoneNumber As String, ByVal Status As Integer, ByVal SecurityToken1 As String, ByVal IsEncryptedSwipe As Boolean, ByVal EncryptedTrack1() As Byte, ByVal EncryptedTrack2() As Byte, ByVal KSN() As Byte, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' The array order must match the blocking call exactly, because both are checked against
        ' the one parameter list of ChangeDebitCardInformation.
        Return Me.BeginInvoke("ChangeDebitCardInformation", New Object() {DebitLibrary, SiteCode, CardNumber, LastName, FirstName, Address1, Address2, City, State, Zip, SSN, PhoneNumber, Status, SecurityToken1, IsEncryptedSwipe, EncryptedTrack1, EncryptedTrack2, KSN}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Must be given the IAsyncResult that BeginChangeDebitCardInformation returned. If the reply
    ''' has not arrived yet, the call waits for it, and any fault or transport error from the
    ''' background request is thrown here.
    ''' </summary>
    Public Function EndChangeDebitCardInformation(ByVal asyncResult As System.IAsyncResult) As clWSDebitRelease
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' EndInvoke does not know which End method is asking. If it is handed the IAsyncResult of
        ' a String-returning call such as BeginLoadVirtualDebitCardless, this cast receives a
        ' String and fails with an InvalidCastException.
        Return CType(results(0),clWSDebitRelease)
    End Function
    
    ''' <summary>
    ''' ChangeDebitCardInformation2 is posted under its own SOAP action, so the server can tell it
    ''' apart from the first form even though the first 18 elements are identical. ANI, AgentNumber
    ''' and ClientID follow as three more top-level body elements.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://debitservice.example/SecureService/DebitCards/ChangeDebitCardInformation2", RequestNamespace:="https://debitservice.example/SecureService/DebitCards", ResponseNamespace:="https://debitservice.example/SecureService/DebitCards", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function ChangeDebitCardInformation2(ByVal DebitLibrary As Integer, ByVal SiteCode As String, ByVal CardNumber As String, ByVal LastName As String, ByVal FirstName As String, ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal State As String, ByVal Zip As String, ByVal SSN As String, ByVal PhoneNumber As String, ByVal Status As Integer, ByVal SecurityToken1 As String, ByVal IsEncryptedSwipe As Boolean, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal EncryptedTrack1() As Byte, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal EncryptedTrack2() As Byte, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal KSN() As Byte, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String) As clWSDebitRelease
        ' Sends 21 values in all. Indexes 0 to 17 match ChangeDebitCardInformation, then ANI sits
        ' at 18, AgentNumber at 19 and ClientID at 20.
        Dim results() As Object = Me.Invoke("ChangeDebitCardInformation2", New Object() {DebitLibrary, SiteCode, CardNumber, LastName, FirstName, Address1, Address2, City, State, Zip, SSN, PhoneNumber, Status, SecurityToken1, IsEncryptedSwipe, EncryptedTrack1, EncryptedTrack2, KSN, ANI, AgentNumber, ClientID})
        ' Both this form and the first reply with a clWSDebitRelease, so a caller can move between
        ' them without changing how it reads the result.
        Return CType(results(0),clWSDebitRelease)
    End Function
    
    ''' <summary>
    ''' Takes the 21 request values, then callback and asyncState. BeginInvoke serializes them by
    ''' the parameter list and attributes of ChangeDebitCardInformation2, which it finds through the
    ''' name string.
    ''' </summary>
    Public Function BeginChangeDebitCardInformation2(ByVal DebitLibrary As Integer, ByVal SiteCode As String, ByVal CardNumber As String, ByVal LastName As String, ByVal FirstName As String, ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal State As String, ByVal Zip As String, ByVal SSN As String, ByVal PhoneNumber As String, ByVal Status As Integer, ByVal SecurityToken1 As String, ByVal IsEncryptedSwipe As Boolean, ByVal EncryptedTrack1() As Byte, ByVal EncryptedTrack2() As Byte, ByVal KSN() As Byte, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' The name string must match the blocking method exactly, including the trailing 2.
        ' Without the 2, the 21 values would be matched against the 18-parameter signature of the
        ' first form.
        Return Me.BeginInvoke("ChangeDebitCardInformation2", New Object() {DebitLibrary, SiteCode, CardNumber, LastName, FirstName, Address1, Address2, City, State, Zip, SSN, PhoneNumber, Status, SecurityToken1, IsEncryptedSwipe, EncryptedTrack1, EncryptedTrack2, KSN, ANI, AgentNumber, ClientID}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Completes a call started by BeginChangeDebitCardInformation2. It blocks until the reply is
    ''' in, and a fault raised on the server is thrown here rather than from the Begin call.
    ''' </summary>
    Public Function EndChangeDebitCardInformation2(ByVal asyncResult As System.IAsyncResult) As clWSDebitRelease
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' EndInvoke yields the same result array shape as Invoke, so index 0 is again the return
        ' element.
        Return CType(results(0),clWSDebitRelease)
    End Function
    
    ''' <summary>
    ''' In the second slot this form carries DebitCode where the first two forms carry SiteCode.
    ''' Because Bare style names each element after its parameter, that element is written as
    ''' DebitCode, not SiteCode. CreditCardCode is appended after ClientID.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://debitservice.example/SecureService/DebitCards/ChangeDebitCardInformation3", RequestNamespace:="https://debitservice.example/SecureService/DebitCards", ResponseNamespace:="https://debitservice.example/SecureService/DebitCards", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function ChangeDebitCardInformation3(ByVal DebitLibrary As Integer, ByVal DebitCode As String, ByVal CardNumber As String, ByVal LastName As String, ByVal FirstName As String, ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal State As String, ByVal Zip As String, ByVal SSN As String, ByVal PhoneNumber As String, ByVal Status As Integer, ByVal SecurityToken1 As String, ByVal IsEncryptedSwipe As Boolean, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal EncryptedTrack1() As Byte, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal EncryptedTrack2() As Byte, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal KSN() As Byte, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String, ByVal CreditCardCode As String) As clWSDebitRelease
        ' Sends 22 values: DebitCode at index 1 and CreditCardCode at index 21. Every value in
        ' between sits where ChangeDebitCardInformation2 puts it.
        Dim results() As Object = Me.Invoke("ChangeDebitCardInformation3", New Object() {DebitLibrary, DebitCode, CardNumber, LastName, FirstName, Address1, Address2, City, State, Zip, SSN, PhoneNumber, Status, SecurityToken1, IsEncryptedSwipe, EncryptedTrack1, EncryptedTrack2, KSN, ANI, AgentNumber, ClientID, CreditCardCode})
        ' The reply type is the same clWSDebitRelease as in the other two change forms, so only
        ' the request shape differs across the three.
        Return CType(results(0),clWSDebitRelease)
    End Function
    
    ''' <summary>
    ''' Mirrors ChangeDebitCardInformation3, with DebitCode second and CreditCardCode as the last
    ''' request value before callback and asyncState.
    ''' </summary>
    Public Function BeginChangeDebitCardInformation3(ByVal DebitLibrary As Integer, ByVal DebitCode As String, ByVal CardNumber As String, ByVal LastName As String, ByVal FirstName As String, ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal State As String, ByVal Zip As String, ByVal SSN As String, ByVal PhoneNumber As String, ByVal Status As Integer, ByVal SecurityToken1 As String, ByVal IsEncryptedSwipe As Boolean, ByVal EncryptedTrack1() As Byte, ByVal EncryptedTrack2() As Byte, ByVal KSN() As Byte, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String, ByVal CreditCardCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Passing SiteCode in the DebitCode position compiles, because both are String, but it
        ' still goes out under the DebitCode element.
        Return Me.BeginInvoke("ChangeDebitCardInformation3", New Object() {DebitLibrary, DebitCode, CardNumber, LastName, FirstName, Address1, Address2, City, State, Zip, SSN, PhoneNumber, Status, SecurityToken1, IsEncryptedSwipe, EncryptedTrack1, EncryptedTrack2, KSN, ANI, AgentNumber, ClientID, CreditCardCode}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Pairs only with BeginChangeDebitCardInformation3. An IAsyncResult from another operation
    ''' would be deserialized by that other operation's rules before this cast is reached.
    ''' </summary>
    Public Function EndChangeDebitCardInformation3(ByVal asyncResult As System.IAsyncResult) As clWSDebitRelease
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),clWSDebitRelease)
    End Function
    
    ''' <summary>
    ''' This load request is much shorter than the change requests: no name, address, SSN or phone
    ''' fields, only the card, an amount and the swipe data. LoadAmount is a String, so this class
    ''' does no numeric parsing or formatting, and text such as "25.00" reaches the server exactly
    ''' as written.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://debitservice.example/SecureService/DebitCards/LoadDebitCard", RequestNamespace:="https://debitservice.example/SecureService/DebitCards", ResponseNamespace:="https://debitservice.example/SecureService/DebitCards", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function LoadDebitCard(ByVal DebitLibrary As Integer, ByVal SiteCode As String, ByVal CardNumber As String, ByVal LoadAmount As String, ByVal Status As Integer, ByVal SecurityToken1 As String, ByVal IsEncryptedSwipe As Boolean, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal EncryptedTrack1() As Byte, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal EncryptedTrack2() As Byte, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal KSN() As Byte) As clWSDebitRelease
        ' Sends 10 values, with IsEncryptedSwipe at index 6 and the three byte arrays at 7 to 9.
        ' CardNumber and the track arrays are always sent together; nothing here clears one of
        ' them based on IsEncryptedSwipe.
        Dim results() As Object = Me.Invoke("LoadDebitCard", New Object() {DebitLibrary, SiteCode, CardNumber, LoadAmount, Status, SecurityToken1, IsEncryptedSwipe, EncryptedTrack1, EncryptedTrack2, KSN})
        ' The load reply has the same clWSDebitRelease type as the change operations, so the same
        ' result handling serves both.
        Return CType(results(0),clWSDebitRelease)
    End Function
    
    ''' <summary>
    ''' Same 10 request values as LoadDebitCard, then callback and asyncState, serialized by
    ''' LoadDebitCard's attributes through the name lookup.
    ''' </summary>
    Public Function BeginLoadDebitCard(ByVal DebitLibrary As Integer, ByVal SiteCode As String, ByVal CardNumber As String, ByVal LoadAmount As String, ByVal Status As Integer, ByVal SecurityToken1 As String, ByVal IsEncryptedSwipe As Boolean, ByVal EncryptedTrack1() As Byte, ByVal EncryptedTrack2() As Byte, ByVal KSN() As Byte, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("LoadDebitCard", New Object() {DebitLibrary, SiteCode, CardNumber, LoadAmount, Status, SecurityToken1, IsEncryptedSwipe, EncryptedTrack1, EncryptedTrack2, KSN}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Waits if needed, then returns the reply of the matching BeginLoadDebitCard call. Errors from
    ''' the request are raised here.
    ''' </summary>
    Public Function EndLoadDebitCard(ByVal asyncResult As System.IAsyncResult) As clWSDebitRelease
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),clWSDebitRelease)
    End Function
    
    ''' <summary>
    ''' Adds ANI, AgentNumber and ClientID after the swipe data and goes out under its own SOAP
    ''' action. The first ten elements are the same as LoadDebitCard.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://debitservice.example/SecureService/DebitCards/LoadDebitCard2", RequestNamespace:="https://debitservice.example/SecureService/DebitCards", ResponseNamespace:="https://debitservice.example/SecureService/DebitCards", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function LoadDebitCard2(ByVal DebitLibrary As Integer, ByVal SiteCode As String, ByVal CardNumber As String, ByVal LoadAmount As String, ByVal Status As Integer, ByVal SecurityToken1 As String, ByVal IsEncryptedSwipe As Boolean, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal EncryptedTrack1() As Byte, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal EncryptedTrack2() As Byte, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal KSN() As Byte, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String) As clWSDebitRelease
        ' Sends 13 values, with ANI at index 10, AgentNumber at 11 and ClientID at 12.
        Dim results() As Object = Me.Invoke("LoadDebitCard2", New Object() {DebitLibrary, SiteCode, CardNumber, LoadAmount, Status, SecurityToken1, IsEncryptedSwipe, EncryptedTrack1, EncryptedTrack2, KSN, ANI, AgentNumber, ClientID})
        Return CType(results(0),clWSDebitRelease)
    End Function
    
    ''' <summary>
    ''' Begin form of LoadDebitCard2. The 13 values must keep the same order because BeginInvoke
    ''' matches them to LoadDebitCard2's parameter list.
    ''' </summary>
    Public Function BeginLoadDebitCard2(ByVal DebitLibrary As Integer, ByVal SiteCode As String, ByVal CardNumber As String, ByVal LoadAmount As String, ByVal Status As Integer, ByVal SecurityToken1 As String, ByVal IsEncryptedSwipe As Boolean, ByVal EncryptedTrack1() As Byte, ByVal EncryptedTrack2() As Byte, ByVal KSN() As Byte, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("LoadDebitCard2", New Object() {DebitLibrary, SiteCode, CardNumber, LoadAmount, Status, SecurityToken1, IsEncryptedSwipe, EncryptedTrack1, EncryptedTrack2, KSN, ANI, AgentNumber, ClientID}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Blocks until the matching BeginLoadDebitCard2 request finishes, then casts index 0 of the
    ''' reply array.
    ''' </summary>
    Public Function EndLoadDebitCard2(ByVal asyncResult As System.IAsyncResult) As clWSDebitRelease
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),clWSDebitRelease)
    End Function
    
    ''' <summary>
    ''' As in ChangeDebitCardInformation3, DebitCode replaces SiteCode in the second slot and
    ''' CreditCardCode follows ClientID. LoadDebitCard3 is the only load form that carries both
    ''' codes at once.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://debitservice.example/SecureService/DebitCards/LoadDebitCard3", RequestNamespace:="https://debitservice.example/SecureService/DebitCards", ResponseNamespace:="https://debitservice.example/SecureService/DebitCards", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function LoadDebitCard3(ByVal DebitLibrary As Integer, ByVal DebitCode As String, ByVal CardNumber As String, ByVal LoadAmount As String, ByVal Status As Integer, ByVal SecurityToken1 As String, ByVal IsEncryptedSwipe As Boolean, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal EncryptedTrack1() As Byte, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal EncryptedTrack2() As Byte, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal KSN() As Byte, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String, ByVal CreditCardCode As String) As clWSDebitRelease
        ' Sends 14 values: DebitCode at index 1, the swipe data at 6 to 9, ANI, AgentNumber and
        ' ClientID at 10 to 12, and CreditCardCode at 13.
        Dim results() As Object = Me.Invoke("LoadDebitCard3", New Object() {DebitLibrary, DebitCode, CardNumber, LoadAmount, Status, SecurityToken1, IsEncryptedSwipe, EncryptedTrack1, EncryptedTrack2, KSN, ANI, AgentNumber, ClientID, CreditCardCode})
        Return CType(results(0),clWSDebitRelease)
    End Function
    
    ''' <summary>
    ''' Begin form of LoadDebitCard3. It takes the same 14 values, then callback and asyncState.
    ''' </summary>
    Public Function BeginLoadDebitCard3(ByVal DebitLibrary As Integer, ByVal DebitCode As String, ByVal CardNumber As String, ByVal LoadAmount As String, ByVal Status As Integer, ByVal SecurityToken1 As String, ByVal IsEncryptedSwipe As Boolean, ByVal EncryptedTrack1() As Byte, ByVal EncryptedTrack2() As Byte, ByVal KSN() As Byte, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String, ByVal CreditCardCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("LoadDebitCard3", New Object() {DebitLibrary, DebitCode, CardNumber, LoadAmount, Status, SecurityToken1, IsEncryptedSwipe, EncryptedTrack1, EncryptedTrack2, KSN, ANI, AgentNumber, ClientID, CreditCardCode}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Completes BeginLoadDebitCard3. The cast is to clWSDebitRelease, so only that operation's
    ''' IAsyncResult belongs here.
    ''' </summary>
    Public Function EndLoadDebitCard3(ByVal asyncResult As System.IAsyncResult) As clWSDebitRelease
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),clWSDebitRelease)
    End Function
    
    ''' <summary>
    ''' Unlike the other load forms, CreditCardCode takes the second slot here. The reply is a plain
    ''' String rather than a clWSDebitRelease, so callers get whatever text the server returns, with
    ''' no structured object to inspect.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://debitservice.example/SecureService/DebitCards/LoadVirtualDebitCardless", RequestNamespace:="https://debitservice.example/SecureService/DebitCards", ResponseNamespace:="https://debitservice.example/SecureService/DebitCards", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function LoadVirtualDebitCardless(ByVal DebitLibrary As Integer, ByVal CreditCardCode As String, ByVal CardNumber As String, ByVal LoadAmount As String, ByVal Status As Integer, ByVal SecurityToken1 As String, ByVal IsEncryptedSwipe As Boolean, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal EncryptedTrack1() As Byte, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal EncryptedTrack2() As Byte, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal KSN() As Byte, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String) As String
        ' Sends 13 values, with CreditCardCode at index 1 and ANI, AgentNumber and ClientID at 10
        ' to 12. The element order is the same as LoadDebitCard2 apart from the second slot.
        Dim results() As Object = Me.Invoke("LoadVirtualDebitCardless", New Object() {DebitLibrary, CreditCardCode, CardNumber, LoadAmount, Status, SecurityToken1, IsEncryptedSwipe, EncryptedTrack1, EncryptedTrack2, KSN, ANI, AgentNumber, ClientID})
        ' CType of an Object to String passes Nothing through, so an absent return element comes
        ' back as Nothing, not as an empty string.
        Return CType(results(0),String)
    End Function
    
    ''' <summary>
    ''' Begin form of LoadVirtualDebitCardless. Its result must be read with
    ''' EndLoadVirtualDebitCardless because the reply is a String.
    ''' </summary>
    Public Function BeginLoadVirtualDebitCardless(ByVal DebitLibrary As Integer, ByVal CreditCardCode As String, ByVal CardNumber As String, ByVal LoadAmount As String, ByVal Status As Integer, ByVal SecurityToken1 As String, ByVal IsEncryptedSwipe As Boolean, ByVal EncryptedTrack1() As Byte, ByVal EncryptedTrack2() As Byte, ByVal KSN() As Byte, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("LoadVirtualDebitCardless", New Object() {DebitLibrary, CreditCardCode, CardNumber, LoadAmount, Status, SecurityToken1, IsEncryptedSwipe, EncryptedTrack1, EncryptedTrack2, KSN, ANI, AgentNumber, ClientID}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Returns the String reply of the paired Begin call. Handing this an IAsyncResult from a
    ''' clWSDebitRelease operation would fail at the cast, since Visual Basic cannot turn that class
    ''' into a String.
    ''' </summary>
    Public Function EndLoadVirtualDebitCardless(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),String)
    End Function
    
    ''' <summary>
    ''' Keeps CreditCardCode second and appends DebitCode last. This is the reverse of
    ''' LoadDebitCard3, which puts DebitCode second and CreditCardCode last, so the two cannot be
    ''' swapped by changing only the method name.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://debitservice.example/SecureService/DebitCards/LoadVirtualDebitCardless2", RequestNamespace:="https://debitservice.example/SecureService/DebitCards", ResponseNamespace:="https://debitservice.example/SecureService/DebitCards", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function LoadVirtualDebitCardless2(ByVal DebitLibrary As Integer, ByVal CreditCardCode As String, ByVal CardNumber As String, ByVal LoadAmount As String, ByVal Status As Integer, ByVal SecurityToken1 As String, ByVal IsEncryptedSwipe As Boolean, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal EncryptedTrack1() As Byte, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal EncryptedTrack2() As Byte, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal KSN() As Byte, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String, ByVal DebitCode As String) As String
        ' Sends 14 values, with CreditCardCode at index 1 and DebitCode at index 13.
        Dim results() As Object = Me.Invoke("LoadVirtualDebitCardless2", New Object() {DebitLibrary, CreditCardCode, CardNumber, LoadAmount, Status, SecurityToken1, IsEncryptedSwipe, EncryptedTrack1, EncryptedTrack2, KSN, ANI, AgentNumber, ClientID, DebitCode})
        ' Like the first form, this one replies with text, so the same String handling applies.
        Return CType(results(0),String)
    End Function
    
    ''' <summary>
    ''' Begin form of LoadVirtualDebitCardless2. It takes the 14 request values, then callback and
    ''' asyncState.
    ''' </summary>
    Public Function BeginLoadVirtualDebitCardless2(ByVal DebitLibrary As Integer, ByVal CreditCardCode As String, ByVal CardNumber As String, ByVal LoadAmount As String, ByVal Status As Integer, ByVal SecurityToken1 As String, ByVal IsEncryptedSwipe As Boolean, ByVal EncryptedTrack1() As Byte, ByVal EncryptedTrack2() As Byte, ByVal KSN() As Byte, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String, ByVal DebitCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("LoadVirtualDebitCardless2", New Object() {DebitLibrary, CreditCardCode, CardNumber, LoadAmount, Status, SecurityToken1, IsEncryptedSwipe, EncryptedTrack1, EncryptedTrack2, KSN, ANI, AgentNumber, ClientID, DebitCode}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Waits for and returns the String reply of BeginLoadVirtualDebitCardless2.
    ''' </summary>
    Public Function EndLoadVirtualDebitCardless2(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),String)
    End Function
    
    ''' <summary>
    ''' Identifies the card by CardGUID, a String, not by CardNumber or swipe data, so no byte
    ''' arrays and no IsEncryptedSwipe flag are sent. UnloadAmount is text, like the load amounts.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://debitservice.example/SecureService/DebitCards/UnloadDebitCard", RequestNamespace:="https://debitservice.example/SecureService/DebitCards", ResponseNamespace:="https://debitservice.example/SecureService/DebitCards", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function UnloadDebitCard(ByVal DebitLibrary As Integer, ByVal SiteCode As String, ByVal CardGUID As String, ByVal UnloadAmount As String, ByVal Status As Integer, ByVal SecurityToken1 As String) As clWSDebitRelease
        ' Sends 6 values, with CardGUID at index 2 and UnloadAmount at 3. CardGUID is sent as
        ' given, with no check that it parses as a Guid.
        Dim results() As Object = Me.Invoke("UnloadDebitCard", New Object() {DebitLibrary, SiteCode, CardGUID, UnloadAmount, Status, SecurityToken1})
        ' Unload replies share the clWSDebitRelease type with load replies.
        Return CType(results(0),clWSDebitRelease)
    End Function
    
    ''' <summary>
    ''' Begin form of UnloadDebitCard. It takes the six request values, then callback and
    ''' asyncState.
    ''' </summary>
    Public Function BeginUnloadDebitCard(ByVal DebitLibrary As Integer, ByVal SiteCode As String, ByVal CardGUID As String, ByVal UnloadAmount As String, ByVal Status As Integer, ByVal SecurityToken1 As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("UnloadDebitCard", New Object() {DebitLibrary, SiteCode, CardGUID, UnloadAmount, Status, SecurityToken1}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Completes BeginUnloadDebitCard. Server faults raised by that request surface here.
    ''' </summary>
    Public Function EndUnloadDebitCard(ByVal asyncResult As System.IAsyncResult) As clWSDebitRelease
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),clWSDebitRelease)
    End Function
    
    ''' <summary>
    ''' Extends UnloadDebitCard with ANI, AgentNumber and ClientID, under its own SOAP action.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://debitservice.example/SecureService/DebitCards/UnloadDebitCard2", RequestNamespace:="https://debitservice.example/SecureService/DebitCards", ResponseNamespace:="https://debitservice.example/SecureService/DebitCards", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function UnloadDebitCard2(ByVal DebitLibrary As Integer, ByVal SiteCode As String, ByVal CardGUID As String, ByVal UnloadAmount As String, ByVal Status As Integer, ByVal SecurityToken1 As String, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String) As clWSDebitRelease
        ' Sends 9 values, with ANI at index 6, AgentNumber at 7 and ClientID at 8.
        Dim results() As Object = Me.Invoke("UnloadDebitCard2", New Object() {DebitLibrary, SiteCode, CardGUID, UnloadAmount, Status, SecurityToken1, ANI, AgentNumber, ClientID})
        Return CType(results(0),clWSDebitRelease)
    End Function
    
    ''' <summary>
    ''' Begin form of UnloadDebitCard2. The name string selects the 9-parameter signature used for
    ''' serialization.
    ''' </summary>
    Public Function BeginUnloadDebitCard2(ByVal DebitLibrary As Integer, ByVal SiteCode As String, ByVal CardGUID As String, ByVal UnloadAmount As String, ByVal Status As Integer, ByVal SecurityToken1 As String, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("UnloadDebitCard2", New Object() {DebitLibrary, SiteCode, CardGUID, UnloadAmount, Status, SecurityToken1, ANI, AgentNumber, ClientID}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Waits for and returns the reply of BeginUnloadDebitCard2 as a clWSDebitRelease.
    ''' </summary>
    Public Function EndUnloadDebitCard2(ByVal asyncResult As System.IAsyncResult) As clWSDebitRelease
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),clWSDebitRelease)
    End Function
    
    ''' <summary>
    ''' Follows the same pattern as the other third forms: DebitCode replaces SiteCode in the second
    ''' slot and CreditCardCode is appended last.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://debitservice.example/SecureService/DebitCards/UnloadDebitCard3", RequestNamespace:="https://debitservice.example/SecureService/DebitCards", ResponseNamespace:="https://debitservice.example/SecureService/DebitCards", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function UnloadDebitCard3(ByVal DebitLibrary As Integer, ByVal DebitCode As String, ByVal CardGUID As String, ByVal UnloadAmount As String, ByVal Status As Integer, ByVal SecurityToken1 As String, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String, ByVal CreditCardCode As String) As clWSDebitRelease
        ' Sends 10 values, with DebitCode at index 1 and CreditCardCode at index 9.
        Dim results() As Object = Me.Invoke("UnloadDebitCard3", New Object() {DebitLibrary, DebitCode, CardGUID, UnloadAmount, Status, SecurityToken1, ANI, AgentNumber, ClientID, CreditCardCode})
        Return CType(results(0),clWSDebitRelease)
    End Function
    
    ''' <summary>
    ''' Begin form of UnloadDebitCard3. Keep the value order in step with the blocking method,
    ''' because both rely on its parameter list.
    ''' </summary>
    Public Function BeginUnloadDebitCard3(ByVal DebitLibrary As Integer, ByVal DebitCode As String, ByVal CardGUID As String, ByVal UnloadAmount As String, ByVal Status As Integer, ByVal SecurityToken1 As String, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String, ByVal CreditCardCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("UnloadDebitCard3", New Object() {DebitLibrary, DebitCode, CardGUID, UnloadAmount, Status, SecurityToken1, ANI, AgentNumber, ClientID, CreditCardCode}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Completes BeginUnloadDebitCard3 and casts the reply to clWSDebitRelease.
    ''' </summary>
    Public Function EndUnloadDebitCard3(ByVal asyncResult As System.IAsyncResult) As clWSDebitRelease
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),clWSDebitRelease)
    End Function
    
    ''' <summary>
    ''' The parameter is spelled status in lowercase here, and with Bare parameters the element is
    ''' written the same way. XML names are case sensitive, so this element differs from the Status
    ''' element sent by the load and unload forms. The request otherwise has the same shape as
    ''' UnloadDebitCard.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://debitservice.example/SecureService/DebitCards/CardlessDebitLoad", RequestNamespace:="https://debitservice.example/SecureService/DebitCards", ResponseNamespace:="https://debitservice.example/SecureService/DebitCards", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function CardlessDebitLoad(ByVal DebitLibrary As Integer, ByVal SiteCode As String, ByVal CardGUID As String, ByVal LoadAmount As String, ByVal status As Integer, ByVal SecurityToken1 As String) As clWSDebitRelease
        ' Sends 6 values, with CardGUID at index 2 and LoadAmount at 3.
        Dim results() As Object = Me.Invoke("CardlessDebitLoad", New Object() {DebitLibrary, SiteCode, CardGUID, LoadAmount, status, SecurityToken1})
        Return CType(results(0),clWSDebitRelease)
    End Function
    
    ''' <summary>
    ''' Begin form of CardlessDebitLoad. It relies on that method's lowercase status element for
    ''' serialization.
    ''' </summary>
    Public Function BeginCardlessDebitLoad(ByVal DebitLibrary As Integer, ByVal SiteCode As String, ByVal CardGUID As String, ByVal LoadAmount As String, ByVal status As Integer, ByVal SecurityToken1 As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("CardlessDebitLoad", New Object() {DebitLibrary, SiteCode, CardGUID, LoadAmount, status, SecurityToken1}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Returns the clWSDebitRelease reply of BeginCardlessDebitLoad once it has arrived.
    ''' </summary>
    Public Function EndCardlessDebitLoad(ByVal asyncResult As System.IAsyncResult) As clWSDebitRelease
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),clWSDebitRelease)
    End Function
    
    ''' <summary>
    ''' Adds ANI, AgentNumber and ClientID after the lowercase status and the token, under its own
    ''' SOAP action.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://debitservice.example/SecureService/DebitCards/CardlessDebitLoad2", RequestNamespace:="https://debitservice.example/SecureService/DebitCards", ResponseNamespace:="https://debitservice.example/SecureService/DebitCards", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function CardlessDebitLoad2(ByVal DebitLibrary As Integer, ByVal SiteCode As String, ByVal CardGUID As String, ByVal LoadAmount As String, ByVal status As Integer, ByVal SecurityToken1 As String, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String) As clWSDebitRelease
        ' Sends 9 values. Positions 0 to 5 match CardlessDebitLoad and positions 6 to 8 carry the
        ' three added fields.
        Dim results() As Object = Me.Invoke("CardlessDebitLoad2", New Object() {DebitLibrary, SiteCode, CardGUID, LoadAmount, status, SecurityToken1, ANI, AgentNumber, ClientID})
        Return CType(results(0),clWSDebitRelease)
    End Function
    
    ''' <summary>
    ''' Begin form of CardlessDebitLoad2. It takes the 9 request values, then callback and
    ''' asyncState.
    ''' </summary>
    Public Function BeginCardlessDebitLoad2(ByVal DebitLibrary As Integer, ByVal SiteCode As String, ByVal CardGUID As String, ByVal LoadAmount As String, ByVal status As Integer, ByVal SecurityToken1 As String, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("CardlessDebitLoad2", New Object() {DebitLibrary, SiteCode, CardGUID, LoadAmount, status, SecurityToken1, ANI, AgentNumber, ClientID}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Completes BeginCardlessDebitLoad2. If the reply has not arrived yet, the call waits.
    ''' </summary>
    Public Function EndCardlessDebitLoad2(ByVal asyncResult As System.IAsyncResult) As clWSDebitRelease
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),clWSDebitRelease)
    End Function
    
    ''' <summary>
    ''' The parameter names and order are identical to CardlessDebitLoad, so the body elements are
    ''' identical too. Only the SOAP action tells the server which of the two operations to run.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://debitservice.example/SecureService/DebitCards/VirtualCardlessDebitLoad", RequestNamespace:="https://debitservice.example/SecureService/DebitCards", ResponseNamespace:="https://debitservice.example/SecureService/DebitCards", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function VirtualCardlessDebitLoad(ByVal DebitLibrary As Integer, ByVal SiteCode As String, ByVal CardGUID As String, ByVal LoadAmount As String, ByVal status As Integer, ByVal SecurityToken1 As String) As clWSDebitRelease
        ' Sends 6 values in the same positions as CardlessDebitLoad. Choosing the wrong name
        ' string would send an otherwise correct body to the other operation.
        Dim results() As Object = Me.Invoke("VirtualCardlessDebitLoad", New Object() {DebitLibrary, SiteCode, CardGUID, LoadAmount, status, SecurityToken1})
        ' The first virtual form still replies with clWSDebitRelease, unlike its numbered
        ' successors.
        Return CType(results(0),clWSDebitRelease)
    End Function
    
    ''' <summary>
    ''' Begin form of VirtualCardlessDebitLoad, taking the 6 values, callback and asyncState.
    ''' </summary>
    Public Function BeginVirtualCardlessDebitLoad(ByVal DebitLibrary As Integer, ByVal SiteCode As String, ByVal CardGUID As String, ByVal LoadAmount As String, ByVal status As Integer, ByVal SecurityToken1 As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("VirtualCardlessDebitLoad", New Object() {DebitLibrary, SiteCode, CardGUID, LoadAmount, status, SecurityToken1}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Returns the clWSDebitRelease reply of BeginVirtualCardlessDebitLoad.
    ''' </summary>
    Public Function EndVirtualCardlessDebitLoad(ByVal asyncResult As System.IAsyncResult) As clWSDebitRelease
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),clWSDebitRelease)
    End Function
    
    ''' <summary>
    ''' Same request elements as CardlessDebitLoad2, but the reply is a String, not a
    ''' clWSDebitRelease. Moving a caller from the first virtual form to this one changes how the
    ''' result must be read.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://debitservice.example/SecureService/DebitCards/VirtualCardlessDebitLoad2", RequestNamespace:="https://debitservice.example/SecureService/DebitCards", ResponseNamespace:="https://debitservice.example/SecureService/DebitCards", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function VirtualCardlessDebitLoad2(ByVal DebitLibrary As Integer, ByVal SiteCode As String, ByVal CardGUID As String, ByVal LoadAmount As String, ByVal status As Integer, ByVal SecurityToken1 As String, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String) As String
        ' Sends 9 values, in the same order as CardlessDebitLoad2.
        Dim results() As Object = Me.Invoke("VirtualCardlessDebitLoad2", New Object() {DebitLibrary, SiteCode, CardGUID, LoadAmount, status, SecurityToken1, ANI, AgentNumber, ClientID})
        ' A Nothing reply value stays Nothing through this cast.
        Return CType(results(0),String)
    End Function
    
    ''' <summary>
    ''' Begin form of VirtualCardlessDebitLoad2. Its completion must go through the String-returning
    ''' End method below.
    ''' </summary>
    Public Function BeginVirtualCardlessDebitLoad2(ByVal DebitLibrary As Integer, ByVal SiteCode As String, ByVal CardGUID As String, ByVal LoadAmount As String, ByVal status As Integer, ByVal SecurityToken1 As String, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("VirtualCardlessDebitLoad2", New Object() {DebitLibrary, SiteCode, CardGUID, LoadAmount, status, SecurityToken1, ANI, AgentNumber, ClientID}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Must be paired with BeginVirtualCardlessDebitLoad2. The IAsyncResult of
    ''' BeginVirtualCardlessDebitLoad would bring a clWSDebitRelease to this String cast and fail.
    ''' </summary>
    Public Function EndVirtualCardlessDebitLoad2(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),String)
    End Function
    
    ''' <summary>
    ''' Puts CreditCardCode in the second slot and appends DebitCode after ClientID, the same
    ''' arrangement as LoadVirtualDebitCardless2. Like the second form, it replies with a String.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://debitservice.example/SecureService/DebitCards/VirtualCardlessDebitLoad3", RequestNamespace:="https://debitservice.example/SecureService/DebitCards", ResponseNamespace:="https://debitservice.example/SecureService/DebitCards", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function VirtualCardlessDebitLoad3(ByVal DebitLibrary As Integer, ByVal CreditCardCode As String, ByVal CardGUID As String, ByVal LoadAmount As String, ByVal status As Integer, ByVal SecurityToken1 As String, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String, ByVal DebitCode As String) As String
        ' Sends 10 values, with CreditCardCode at index 1 and DebitCode at index 9.
        Dim results() As Object = Me.Invoke("VirtualCardlessDebitLoad3", New Object() {DebitLibrary, CreditCardCode, CardGUID, LoadAmount, status, SecurityToken1, ANI, AgentNumber, ClientID, DebitCode})
        Return CType(results(0),String)
    End Function
    
    ''' <summary>
    ''' Begin form of VirtualCardlessDebitLoad3. It takes the 10 request values, then callback and
    ''' asyncState.
    ''' </summary>
    Public Function BeginVirtualCardlessDebitLoad3(ByVal DebitLibrary As Integer, ByVal CreditCardCode As String, ByVal CardGUID As String, ByVal LoadAmount As String, ByVal status As Integer, ByVal SecurityToken1 As String, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String, ByVal DebitCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("VirtualCardlessDebitLoad3", New Object() {DebitLibrary, CreditCardCode, CardGUID, LoadAmount, status, SecurityToken1, ANI, AgentNumber, ClientID, DebitCode}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Waits for and returns the String reply of BeginVirtualCardlessDebitLoad3.
    ''' </summary>
    Public Function EndVirtualCardlessDebitLoad3(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),String)
    End Function
    
    ''' <summary>
    ''' Differs from the cardless loads: the token comes first and is named SecurityToken rather
    ''' than SecurityToken1, there is no DebitLibrary or status, and the resident is given as a
    ''' System.Guid. XmlSerializer writes a Guid in its standard hyphenated text form, whereas
    ''' CardGUID strings elsewhere are sent exactly as typed.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://debitservice.example/SecureService/DebitCards/VirtualCardDebitLoad", RequestNamespace:="https://debitservice.example/SecureService/DebitCards", ResponseNamespace:="https://debitservice.example/SecureService/DebitCards", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function VirtualCardDebitLoad(ByVal SecurityToken As String, ByVal SiteCode As String, ByVal ResidentGUID As System.Guid, ByVal LoadAmount As String, ByVal VirtualANI As String, ByVal VirtualAgentNumber As String, ByVal ClientID As String) As clWSDebitRelease
        ' Sends 7 values, with SecurityToken at index 0, ResidentGUID at 2, and VirtualANI and
        ' VirtualAgentNumber at 4 and 5.
        Dim results() As Object = Me.Invoke("VirtualCardDebitLoad", New Object() {SecurityToken, SiteCode, ResidentGUID, LoadAmount, VirtualANI, VirtualAgentNumber, ClientID})
        Return CType(results(0),clWSDebitRelease)
    End Function
    
    ''' <summary>
    ''' Begin form of VirtualCardDebitLoad. ResidentGUID is a value type, so it is boxed into the
    ''' array like the Integer and Boolean arguments of other calls.
    ''' </summary>
    Public Function BeginVirtualCardDebitLoad(ByVal SecurityToken As String, ByVal SiteCode As String, ByVal ResidentGUID As System.Guid, ByVal LoadAmount As String, ByVal VirtualANI As String, ByVal VirtualAgentNumber As String, ByVal ClientID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("VirtualCardDebitLoad", New Object() {SecurityToken, SiteCode, ResidentGUID, LoadAmount, VirtualANI, VirtualAgentNumber, ClientID}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Returns the clWSDebitRelease reply of BeginVirtualCardDebitLoad.
    ''' </summary>
    Public Function EndVirtualCardDebitLoad(ByVal asyncResult As System.IAsyncResult) As clWSDebitRelease
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),clWSDebitRelease)
    End Function
    
    ''' <summary>
    ''' The smallest inquiry: only DebitLibrary, CardGUID and the token, with no amount or status.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://debitservice.example/SecureService/DebitCards/CardlessDebitInquiry", RequestNamespace:="https://debitservice.example/SecureService/DebitCards", ResponseNamespace:="https://debitservice.example/SecureService/DebitCards", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function CardlessDebitInquiry(ByVal DebitLibrary As Integer, ByVal CardGUID As String, ByVal SecurityToken1 As String) As clWSDebitRelease
        ' Sends 3 values, with DebitLibrary at index 0, so it is boxed from Integer before
        ' serialization.
        Dim results() As Object = Me.Invoke("CardlessDebitInquiry", New Object() {DebitLibrary, CardGUID, SecurityToken1})
        Return CType(results(0),clWSDebitRelease)
    End Function
    
    ''' <summary>
    ''' Begin form of CardlessDebitInquiry. It takes the three request values, then callback and
    ''' asyncState.
    ''' </summary>
    Public Function BeginCardlessDebitInquiry(ByVal DebitLibrary As Integer, ByVal CardGUID As String, ByVal SecurityToken1 As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("CardlessDebitInquiry", New Object() {DebitLibrary, CardGUID, SecurityToken1}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Completes BeginCardlessDebitInquiry and returns its clWSDebitRelease.
    ''' </summary>
    Public Function EndCardlessDebitInquiry(ByVal asyncResult As System.IAsyncResult) As clWSDebitRelease
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),clWSDebitRelease)
    End Function
    
    ''' <summary>
    ''' Adds ANI, AgentNumber and ClientID after the token.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://debitservice.example/SecureService/DebitCards/CardlessDebitInquiry2", RequestNamespace:="https://debitservice.example/SecureService/DebitCards", ResponseNamespace:="https://debitservice.example/SecureService/DebitCards", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function CardlessDebitInquiry2(ByVal DebitLibrary As Integer, ByVal CardGUID As String, ByVal SecurityToken1 As String, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String) As clWSDebitRelease
        ' Sends 6 values: the three of CardlessDebitInquiry followed by ANI, AgentNumber and
        ' ClientID at 3 to 5.
        Dim results() As Object = Me.Invoke("CardlessDebitInquiry2", New Object() {DebitLibrary, CardGUID, SecurityToken1, ANI, AgentNumber, ClientID})
        Return CType(results(0),clWSDebitRelease)
    End Function
    
    ''' <summary>
    ''' Begin form of CardlessDebitInquiry2, serialized by that method's 6-parameter list.
    ''' </summary>
    Public Function BeginCardlessDebitInquiry2(ByVal DebitLibrary As Integer, ByVal CardGUID As String, ByVal SecurityToken1 As String, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("CardlessDebitInquiry2", New Object() {DebitLibrary, CardGUID, SecurityToken1, ANI, AgentNumber, ClientID}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Waits for the matching BeginCardlessDebitInquiry2 request and returns its reply.
    ''' </summary>
    Public Function EndCardlessDebitInquiry2(ByVal asyncResult As System.IAsyncResult) As clWSDebitRelease
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),clWSDebitRelease)
    End Function
    
    ''' <summary>
    ''' Appends SiteCode after ClientID. In the inquiry forms, SiteCode comes last rather than
    ''' second as in the load forms.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://debitservice.example/SecureService/DebitCards/CardlessDebitInquiry3", RequestNamespace:="https://debitservice.example/SecureService/DebitCards", ResponseNamespace:="https://debitservice.example/SecureService/DebitCards", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function CardlessDebitInquiry3(ByVal DebitLibrary As Integer, ByVal CardGUID As String, ByVal SecurityToken1 As String, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String, ByVal SiteCode As String) As clWSDebitRelease
        ' Sends 7 values, with SiteCode at index 6.
        Dim results() As Object = Me.Invoke("CardlessDebitInquiry3", New Object() {DebitLibrary, CardGUID, SecurityToken1, ANI, AgentNumber, ClientID, SiteCode})
        Return CType(results(0),clWSDebitRelease)
    End Function
    
    ''' <summary>
    ''' Begin form of CardlessDebitInquiry3. It takes the 7 values, then callback and asyncState.
    ''' </summary>
    Public Function BeginCardlessDebitInquiry3(ByVal DebitLibrary As Integer, ByVal CardGUID As String, ByVal SecurityToken1 As String, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String, ByVal SiteCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("CardlessDebitInquiry3", New Object() {DebitLibrary, CardGUID, SecurityToken1, ANI, AgentNumber, ClientID, SiteCode}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Completes BeginCardlessDebitInquiry3.
    ''' </summary>
    Public Function EndCardlessDebitInquiry3(ByVal asyncResult As System.IAsyncResult) As clWSDebitRelease
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),clWSDebitRelease)
    End Function
    
    ''' <summary>
    ''' Appends DebitCode and CreditCardCode after ClientID but drops the SiteCode of the third
    ''' form. Each numbered form is its own contract, not a superset of the one before.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://debitservice.example/SecureService/DebitCards/CardlessDebitInquiry4", RequestNamespace:="https://debitservice.example/SecureService/DebitCards", ResponseNamespace:="https://debitservice.example/SecureService/DebitCards", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function CardlessDebitInquiry4(ByVal DebitLibrary As Integer, ByVal CardGUID As String, ByVal SecurityToken1 As String, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String, ByVal DebitCode As String, ByVal CreditCardCode As String) As clWSDebitRelease
        ' Sends 8 values, with DebitCode at index 6 and CreditCardCode at 7. A SiteCode cannot be
        ' sent through this form.
        Dim results() As Object = Me.Invoke("CardlessDebitInquiry4", New Object() {DebitLibrary, CardGUID, SecurityToken1, ANI, AgentNumber, ClientID, DebitCode, CreditCardCode})
        Return CType(results(0),clWSDebitRelease)
    End Function
    
    ''' <summary>
    ''' Begin form of CardlessDebitInquiry4, taking the 8 request values, callback and asyncState.
    ''' </summary>
    Public Function BeginCardlessDebitInquiry4(ByVal DebitLibrary As Integer, ByVal CardGUID As String, ByVal SecurityToken1 As String, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String, ByVal DebitCode As String, ByVal CreditCardCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("CardlessDebitInquiry4", New Object() {DebitLibrary, CardGUID, SecurityToken1, ANI, AgentNumber, ClientID, DebitCode, CreditCardCode}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Returns the clWSDebitRelease reply of BeginCardlessDebitInquiry4.
    ''' </summary>
    Public Function EndCardlessDebitInquiry4(ByVal asyncResult As System.IAsyncResult) As clWSDebitRelease
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),clWSDebitRelease)
    End Function
    
    ''' <summary>
    ''' Sends only the site, the token and the swipe data, with no card number or DebitLibrary, and
    ''' reads the reply as a String.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://debitservice.example/SecureService/DebitCards/GetLast4DigitsEncrypt", RequestNamespace:="https://debitservice.example/SecureService/DebitCards", ResponseNamespace:="https://debitservice.example/SecureService/DebitCards", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function GetLast4DigitsEncrypt(ByVal SiteCode As String, ByVal SecurityToken1 As String, ByVal IsEncryptedSwipe As Boolean, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal EncryptedTrack1() As Byte, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal EncryptedTrack2() As Byte, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal KSN() As Byte) As String
        ' Sends 6 values, with IsEncryptedSwipe at index 2 and the byte arrays at 3 to 5.
        Dim results() As Object = Me.Invoke("GetLast4DigitsEncrypt", New Object() {SiteCode, SecurityToken1, IsEncryptedSwipe, EncryptedTrack1, EncryptedTrack2, KSN})
        Return CType(results(0),String)
    End Function
    
    ''' <summary>
    ''' Begin form of GetLast4DigitsEncrypt. Its name differs from the next operation by only two
    ''' letters, so the string must be copied exactly.
    ''' </summary>
    Public Function BeginGetLast4DigitsEncrypt(ByVal SiteCode As String, ByVal SecurityToken1 As String, ByVal IsEncryptedSwipe As Boolean, ByVal EncryptedTrack1() As Byte, ByVal EncryptedTrack2() As Byte, ByVal KSN() As Byte, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("GetLast4DigitsEncrypt", New Object() {SiteCode, SecurityToken1, IsEncryptedSwipe, EncryptedTrack1, EncryptedTrack2, KSN}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Returns the String reply of BeginGetLast4DigitsEncrypt.
    ''' </summary>
    Public Function EndGetLast4DigitsEncrypt(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),String)
    End Function
    
    ''' <summary>
    ''' Has exactly the same parameter list as GetLast4DigitsEncrypt. Only the method name and SOAP
    ''' action differ, so the name string alone decides which server operation runs.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://debitservice.example/SecureService/DebitCards/GetLast4DigitsEncrypted", RequestNamespace:="https://debitservice.example/SecureService/DebitCards", ResponseNamespace:="https://debitservice.example/SecureService/DebitCards", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function GetLast4DigitsEncrypted(ByVal SiteCode As String, ByVal SecurityToken1 As String, ByVal IsEncryptedSwipe As Boolean, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal EncryptedTrack1() As Byte, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal EncryptedTrack2() As Byte, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal KSN() As Byte) As String
        ' Sends the same 6 values, in the same order, as GetLast4DigitsEncrypt.
        Dim results() As Object = Me.Invoke("GetLast4DigitsEncrypted", New Object() {SiteCode, SecurityToken1, IsEncryptedSwipe, EncryptedTrack1, EncryptedTrack2, KSN})
        Return CType(results(0),String)
    End Function
    
    ''' <summary>
    ''' Begin form of GetLast4DigitsEncrypted. Because the two signatures match, a wrong name string
    ''' here would not be caught at compile time.
    ''' </summary>
    Public Function BeginGetLast4DigitsEncrypted(ByVal SiteCode As String, ByVal SecurityToken1 As String, ByVal IsEncryptedSwipe As Boolean, ByVal EncryptedTrack1() As Byte, ByVal EncryptedTrack2() As Byte, ByVal KSN() As Byte, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("GetLast4DigitsEncrypted", New Object() {SiteCode, SecurityToken1, IsEncryptedSwipe, EncryptedTrack1, EncryptedTrack2, KSN}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Returns the String reply of BeginGetLast4DigitsEncrypted.
    ''' </summary>
    Public Function EndGetLast4DigitsEncrypted(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),String)
    End Function
    
    ''' <summary>
    ''' Unlike the GetLast4Digits calls, this sends no IsEncryptedSwipe flag, only the site, the
    ''' token and the three byte arrays.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://debitservice.example/SecureService/DebitCards/StoreCardEncrypted", RequestNamespace:="https://debitservice.example/SecureService/DebitCards", ResponseNamespace:="https://debitservice.example/SecureService/DebitCards", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function StoreCardEncrypted(ByVal SiteCode As String, ByVal SecurityToken1 As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal EncryptedTrack1() As Byte, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal EncryptedTrack2() As Byte, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal KSN() As Byte) As String
        ' Sends 5 values, with the byte arrays at indexes 2 to 4.
        Dim results() As Object = Me.Invoke("StoreCardEncrypted", New Object() {SiteCode, SecurityToken1, EncryptedTrack1, EncryptedTrack2, KSN})
        Return CType(results(0),String)
    End Function
    
    ''' <summary>
    ''' Begin form of StoreCardEncrypted. It takes the five request values, then callback and
    ''' asyncState.
    ''' </summary>
    Public Function BeginStoreCardEncrypted(ByVal SiteCode As String, ByVal SecurityToken1 As String, ByVal EncryptedTrack1() As Byte, ByVal EncryptedTrack2() As Byte, ByVal KSN() As Byte, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("StoreCardEncrypted", New Object() {SiteCode, SecurityToken1, EncryptedTrack1, EncryptedTrack2, KSN}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Returns the String reply of BeginStoreCardEncrypted.
    ''' </summary>
    Public Function EndStoreCardEncrypted(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),String)
    End Function
    
    ''' <summary>
    ''' Puts the token last rather than first or after the card fields. Amount is text, ResidentGUID
    ''' is a Guid, and the reply is a DebitCreditLoadVirtualResponse rather than a clWSDebitRelease.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://debitservice.example/SecureService/DebitCards/DebitCreditTrustVirtual", RequestNamespace:="https://debitservice.example/SecureService/DebitCards", ResponseNamespace:="https://debitservice.example/SecureService/DebitCards", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function DebitCreditTrustVirtual(ByVal SiteCode As String, ByVal Amount As String, ByVal ResidentGUID As System.Guid, ByVal ClientID As String, ByVal ANI As String, ByVal AgentNumber As String, ByVal SecurityToken1 As String) As DebitCreditLoadVirtualResponse
        ' Sends 7 values, with ClientID at index 3, ahead of ANI and AgentNumber at 4 and 5. This
        ' is the reverse of the order used by the numbered load forms.
        Dim results() As Object = Me.Invoke("DebitCreditTrustVirtual", New Object() {SiteCode, Amount, ResidentGUID, ClientID, ANI, AgentNumber, SecurityToken1})
        Return CType(results(0),DebitCreditLoadVirtualResponse)
    End Function
    
    ''' <summary>
    ''' Begin form of DebitCreditTrustVirtual. It takes the 7 values, then callback and asyncState.
    ''' </summary>
    Public Function BeginDebitCreditTrustVirtual(ByVal SiteCode As String, ByVal Amount As String, ByVal ResidentGUID As System.Guid, ByVal ClientID As String, ByVal ANI As String, ByVal AgentNumber As String, ByVal SecurityToken1 As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("DebitCreditTrustVirtual", New Object() {SiteCode, Amount, ResidentGUID, ClientID, ANI, AgentNumber, SecurityToken1}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Waits for BeginDebitCreditTrustVirtual and casts the reply to
    ''' DebitCreditLoadVirtualResponse.
    ''' </summary>
    Public Function EndDebitCreditTrustVirtual(ByVal asyncResult As System.IAsyncResult) As DebitCreditLoadVirtualResponse
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),DebitCreditLoadVirtualResponse)
    End Function
    
    ''' <summary>
    ''' Takes two card identifiers as Strings, CardGUID at index 2 and ToCardGUID at index 3, each
    ''' sent under its own element name. Swapping the two arguments in a call swaps which card lands
    ''' in which element. The reply is a Boolean.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://debitservice.example/SecureService/DebitCards/CardToCard", RequestNamespace:="https://debitservice.example/SecureService/DebitCards", ResponseNamespace:="https://debitservice.example/SecureService/DebitCards", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function CardToCard(ByVal SiteCode As String, ByVal Amount As String, ByVal CardGUID As String, ByVal ToCardGUID As String, ByVal ClientID As String, ByVal SecurityToken1 As String) As Boolean
        Dim results() As Object = Me.Invoke("CardToCard", New Object() {SiteCode, Amount, CardGUID, ToCardGUID, ClientID, SecurityToken1})
        ' If results(0) were Nothing, CType would give False in Visual Basic, so a False here is
        ' what a caller also sees for an empty value.
        Return CType(results(0),Boolean)
    End Function
    
    ''' <summary>
    ''' Begin form of CardToCard. It takes the six request values, then callback and asyncState.
    ''' </summary>
    Public Function BeginCardToCard(ByVal SiteCode As String, ByVal Amount As String, ByVal CardGUID As String, ByVal ToCardGUID As String, ByVal ClientID As String, ByVal SecurityToken1 As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("CardToCard", New Object() {SiteCode, Amount, CardGUID, ToCardGUID, ClientID, SecurityToken1}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Completes BeginCardToCard and returns its Boolean, with the same Nothing-to-False conversion
    ''' as the blocking form.
    ''' </summary>
    Public Function EndCardToCard(ByVal asyncResult As System.IAsyncResult) As Boolean
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),Boolean)
    End Function
    
    ''' <summary>
    ''' The largest request, at 22 values. Here DebitLibrary is typed DebitLibrary rather than
    ''' Integer, and Type is a PaymentMethodTypes, so both are serialized by their own types' rules.
    ''' The byte arrays are named Track1 and Track2 and are still written as base64Binary. The reply
    ''' is a Boolean.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://debitservice.example/SecureService/DebitCards/SaveSwipedCardEncrypted", RequestNamespace:="https://debitservice.example/SecureService/DebitCards", ResponseNamespace:="https://debitservice.example/SecureService/DebitCards", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function SaveSwipedCardEncrypted(ByVal DebitLibrary As DebitLibrary, ByVal Password As String, ByVal SiteCode As String, ByVal ResidentGUID As System.Guid, ByVal Type As PaymentMethodTypes, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal Track1() As Byte, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal Track2() As Byte, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal KSN() As Byte, ByVal InmateLastName As String, ByVal InmateFirstName As String, ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal State As String, ByVal Zip As String, ByVal SSN As String, ByVal PhoneNumber As String, ByVal ANI As String, ByVal VirtualANI As String, ByVal AgentNumber As String, ByVal VirtualAgentNumber As String, ByVal ClientID As String) As Boolean
        ' Order is DebitLibrary 0, Password 1, SiteCode 2, ResidentGUID 3, Type 4, the tracks and
        ' KSN 5 to 7, names, address, SSN and phone 8 to 16, then ANI 17, VirtualANI 18,
        ' AgentNumber 19, VirtualAgentNumber 20 and ClientID 21. The ANI and agent values are
        ' interleaved here, unlike GetPhysicalVirtualPairs.
        Dim results() As Object = Me.Invoke("SaveSwipedCardEncrypted", New Object() {DebitLibrary, Password, SiteCode, ResidentGUID, Type, Track1, Track2, KSN, InmateLastName, InmateFirstName, Address1, Address2, City, State, Zip, SSN, PhoneNumber, ANI, VirtualANI, AgentNumber, VirtualAgentNumber, ClientID})
        Return CType(results(0),Boolean)
    End Function
    
    ''' <summary>
    ''' Begin form of SaveSwipedCardEncrypted. The 22 values are passed in the same order, then
    ''' callback and asyncState.
    ''' </summary>
    Public Function BeginSaveSwipedCardEncrypted(ByVal DebitLibrary As DebitLibrary, ByVal Password As String, ByVal SiteCode As String, ByVal ResidentGUID As System.Guid, ByVal Type As PaymentMethodTypes, ByVal Track1() As Byte, ByVal Track2() As Byte, ByVal KSN() As Byte, ByVal InmateLastName As String, ByVal InmateFirstName As String, ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal State As String, ByVal Zip As String, ByVal SSN As String, ByVal PhoneNumber As String, ByVal ANI As String, ByVal VirtualANI As String, ByVal AgentNumber As String, ByVal VirtualAgentNumber As String, ByVal ClientID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("SaveSwipedCardEncrypted", New Object() {DebitLibrary, Password, SiteCode, ResidentGUID, Type, Track1, Track2, KSN, InmateLastName, InmateFirstName, Address1, Address2, City, State, Zip, SSN, PhoneNumber, ANI, VirtualANI, AgentNumber, VirtualAgentNumber, ClientID}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Returns the Boolean reply of BeginSaveSwipedCardEncrypted.
    ''' </summary>
    Public Function EndSaveSwipedCardEncrypted(ByVal asyncResult As System.IAsyncResult) As Boolean
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),Boolean)
    End Function
    
    ''' <summary>
    ''' Looks a card up by CardNumber and swipe data, with no SiteCode in this first form.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://debitservice.example/SecureService/DebitCards/DebitCardInquiry", RequestNamespace:="https://debitservice.example/SecureService/DebitCards", ResponseNamespace:="https://debitservice.example/SecureService/DebitCards", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function DebitCardInquiry(ByVal DebitLibrary As Integer, ByVal CardNumber As String, ByVal SecurityToken1 As String, ByVal IsEncryptedSwipe As Boolean, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal EncryptedTrack1() As Byte, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal EncryptedTrack2() As Byte, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal KSN() As Byte) As clWSDebitRelease
        ' Sends 7 values, with CardNumber at index 1, IsEncryptedSwipe at 3 and the byte arrays at
        ' 4 to 6.
        Dim results() As Object = Me.Invoke("DebitCardInquiry", New Object() {DebitLibrary, CardNumber, SecurityToken1, IsEncryptedSwipe, EncryptedTrack1, EncryptedTrack2, KSN})
        Return CType(results(0),clWSDebitRelease)
    End Function
    
    ''' <summary>
    ''' Begin form of DebitCardInquiry. It takes the seven request values, then callback and
    ''' asyncState.
    ''' </summary>
    Public Function BeginDebitCardInquiry(ByVal DebitLibrary As Integer, ByVal CardNumber As String, ByVal SecurityToken1 As String, ByVal IsEncryptedSwipe As Boolean, ByVal EncryptedTrack1() As Byte, ByVal EncryptedTrack2() As Byte, ByVal KSN() As Byte, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("DebitCardInquiry", New Object() {DebitLibrary, CardNumber, SecurityToken1, IsEncryptedSwipe, EncryptedTrack1, EncryptedTrack2, KSN}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Returns the clWSDebitRelease reply of BeginDebitCardInquiry.
    ''' </summary>
    Public Function EndDebitCardInquiry(ByVal asyncResult As System.IAsyncResult) As clWSDebitRelease
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),clWSDebitRelease)
    End Function
    
    ''' <summary>
    ''' Adds ANI, AgentNumber and ClientID after the swipe data. This follows the same steps as the
    ''' CardlessDebitInquiry numbered forms.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://debitservice.example/SecureService/DebitCards/DebitCardInquiry2", RequestNamespace:="https://debitservice.example/SecureService/DebitCards", ResponseNamespace:="https://debitservice.example/SecureService/DebitCards", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function DebitCardInquiry2(ByVal DebitLibrary As Integer, ByVal CardNumber As String, ByVal SecurityToken1 As String, ByVal IsEncryptedSwipe As Boolean, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal EncryptedTrack1() As Byte, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal EncryptedTrack2() As Byte, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal KSN() As Byte, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String) As clWSDebitRelease
        ' Sends 10 values, with ANI, AgentNumber and ClientID at 7 to 9.
        Dim results() As Object = Me.Invoke("DebitCardInquiry2", New Object() {DebitLibrary, CardNumber, SecurityToken1, IsEncryptedSwipe, EncryptedTrack1, EncryptedTrack2, KSN, ANI, AgentNumber, ClientID})
        Return CType(results(0),clWSDebitRelease)
    End Function
    
    ''' <summary>
    ''' Begin form of DebitCardInquiry2, serialized by that method's 10-parameter list.
    ''' </summary>
    Public Function BeginDebitCardInquiry2(ByVal DebitLibrary As Integer, ByVal CardNumber As String, ByVal SecurityToken1 As String, ByVal IsEncryptedSwipe As Boolean, ByVal EncryptedTrack1() As Byte, ByVal EncryptedTrack2() As Byte, ByVal KSN() As Byte, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("DebitCardInquiry2", New Object() {DebitLibrary, CardNumber, SecurityToken1, IsEncryptedSwipe, EncryptedTrack1, EncryptedTrack2, KSN, ANI, AgentNumber, ClientID}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Completes BeginDebitCardInquiry2.
    ''' </summary>
    Public Function EndDebitCardInquiry2(ByVal asyncResult As System.IAsyncResult) As clWSDebitRelease
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),clWSDebitRelease)
    End Function
    
    ''' <summary>
    ''' Appends SiteCode after ClientID, as CardlessDebitInquiry3 does.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://debitservice.example/SecureService/DebitCards/DebitCardInquiry3", RequestNamespace:="https://debitservice.example/SecureService/DebitCards", ResponseNamespace:="https://debitservice.example/SecureService/DebitCards", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function DebitCardInquiry3(ByVal DebitLibrary As Integer, ByVal CardNumber As String, ByVal SecurityToken1 As String, ByVal IsEncryptedSwipe As Boolean, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal EncryptedTrack1() As Byte, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal EncryptedTrack2() As Byte, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal KSN() As Byte, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String, ByVal SiteCode As String) As clWSDebitRelease
        ' Sends 11 values, with SiteCode at index 10.
        Dim results() As Object = Me.Invoke("DebitCardInquiry3", New Object() {DebitLibrary, CardNumber, SecurityToken1, IsEncryptedSwipe, EncryptedTrack1, EncryptedTrack2, KSN, ANI, AgentNumber, ClientID, SiteCode})
        Return CType(results(0),clWSDebitRelease)
    End Function
    
    ''' <summary>
    ''' Begin form of DebitCardInquiry3, taking the 11 values, callback and asyncState.
    ''' </summary>
    Public Function BeginDebitCardInquiry3(ByVal DebitLibrary As Integer, ByVal CardNumber As String, ByVal SecurityToken1 As String, ByVal IsEncryptedSwipe As Boolean, ByVal EncryptedTrack1() As Byte, ByVal EncryptedTrack2() As Byte, ByVal KSN() As Byte, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String, ByVal SiteCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("DebitCardInquiry3", New Object() {DebitLibrary, CardNumber, SecurityToken1, IsEncryptedSwipe, EncryptedTrack1, EncryptedTrack2, KSN, ANI, AgentNumber, ClientID, SiteCode}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Returns the clWSDebitRelease reply of BeginDebitCardInquiry3.
    ''' </summary>
    Public Function EndDebitCardInquiry3(ByVal asyncResult As System.IAsyncResult) As clWSDebitRelease
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),clWSDebitRelease)
    End Function
    
    ''' <summary>
    ''' Drops SiteCode and appends DebitCode and CreditCardCode, matching CardlessDebitInquiry4.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://debitservice.example/SecureService/DebitCards/DebitCardInquiry4", RequestNamespace:="https://debitservice.example/SecureService/DebitCards", ResponseNamespace:="https://debitservice.example/SecureService/DebitCards", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function DebitCardInquiry4(ByVal DebitLibrary As Integer, ByVal CardNumber As String, ByVal SecurityToken1 As String, ByVal IsEncryptedSwipe As Boolean, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal EncryptedTrack1() As Byte, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal EncryptedTrack2() As Byte, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal KSN() As Byte, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String, ByVal DebitCode As String, ByVal CreditCardCode As String) As clWSDebitRelease
        ' Sends 12 values, with DebitCode at index 10 and CreditCardCode at 11.
        Dim results() As Object = Me.Invoke("DebitCardInquiry4", New Object() {DebitLibrary, CardNumber, SecurityToken1, IsEncryptedSwipe, EncryptedTrack1, EncryptedTrack2, KSN, ANI, AgentNumber, ClientID, DebitCode, CreditCardCode})
        Return CType(results(0),clWSDebitRelease)
    End Function
    
    ''' <summary>
    ''' Begin form of DebitCardInquiry4. Its result must be read with EndDebitCardInquiry4.
    ''' </summary>
    Public Function BeginDebitCardInquiry4(ByVal DebitLibrary As Integer, ByVal CardNumber As String, ByVal SecurityToken1 As String, ByVal IsEncryptedSwipe As Boolean, ByVal EncryptedTrack1() As Byte, ByVal EncryptedTrack2() As Byte, ByVal KSN() As Byte, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String, ByVal DebitCode As String, ByVal CreditCardCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("DebitCardInquiry4", New Object() {DebitLibrary, CardNumber, SecurityToken1, IsEncryptedSwipe, EncryptedTrack1, EncryptedTrack2, KSN, ANI, AgentNumber, ClientID, DebitCode, CreditCardCode}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Waits for and casts the reply of BeginDebitCardInquiry4.
    ''' </summary>
    Public Function EndDebitCardInquiry4(ByVal asyncResult As System.IAsyncResult) As clWSDebitRelease
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),clWSDebitRelease)
    End Function
    
    ''' <summary>
    ''' DateFrom and DateTo are Date values, so they go out as xsd:dateTime with the time of day
    ''' included. The class does not check that DateFrom is on or before DateTo. The reply is a
    ''' String.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://debitservice.example/SecureService/DebitCards/LookupTransysaACH", RequestNamespace:="https://debitservice.example/SecureService/DebitCards", ResponseNamespace:="https://debitservice.example/SecureService/DebitCards", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function LookupTransysaACH(ByVal DebitLibrary As Integer, ByVal SecurityToken1 As String, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String, ByVal SiteCode As String, ByVal DateFrom As Date, ByVal DateTo As Date) As String
        ' Sends 8 values, with SiteCode at index 5, after ClientID, and the dates at 6 and 7.
        Dim results() As Object = Me.Invoke("LookupTransysaACH", New Object() {DebitLibrary, SecurityToken1, ANI, AgentNumber, ClientID, SiteCode, DateFrom, DateTo})
        Return CType(results(0),String)
    End Function
    
    ''' <summary>
    ''' Begin form of LookupTransysaACH. Both Date arguments are boxed into the array like any other
    ''' value.
    ''' </summary>
    Public Function BeginLookupTransysaACH(ByVal DebitLibrary As Integer, ByVal SecurityToken1 As String, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String, ByVal SiteCode As String, ByVal DateFrom As Date, ByVal DateTo As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("LookupTransysaACH", New Object() {DebitLibrary, SecurityToken1, ANI, AgentNumber, ClientID, SiteCode, DateFrom, DateTo}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Returns the String reply of BeginLookupTransysaACH.
    ''' </summary>
    Public Function EndLookupTransysaACH(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),String)
    End Function
    
    ''' <summary>
    ''' Sends a whole array of clWSDebitReleaseLoader as one element with a child per item, between
    ''' the site and the token. The reply is a Boolean.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://debitservice.example/SecureService/DebitCards/LoadOldDebitReleases", RequestNamespace:="https://debitservice.example/SecureService/DebitCards", ResponseNamespace:="https://debitservice.example/SecureService/DebitCards", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function LoadOldDebitReleases(ByVal SiteCode As String, ByVal DebitReleaseLoader() As clWSDebitReleaseLoader, ByVal SecurityToken1 As String) As Boolean
        ' Sends 3 values, with the array itself at index 1. An empty array and a Nothing array are
        ' different arguments to the serializer.
        Dim results() As Object = Me.Invoke("LoadOldDebitReleases", New Object() {SiteCode, DebitReleaseLoader, SecurityToken1})
        Return CType(results(0),Boolean)
    End Function
    
    ''' <summary>
    ''' Begin form of LoadOldDebitReleases. The array is serialized when the request is built, so
    ''' later changes to it do not alter what was sent.
    ''' </summary>
    Public Function BeginLoadOldDebitReleases(ByVal SiteCode As String, ByVal DebitReleaseLoader() As clWSDebitReleaseLoader, ByVal SecurityToken1 As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("LoadOldDebitReleases", New Object() {SiteCode, DebitReleaseLoader, SecurityToken1}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Returns the Boolean reply of BeginLoadOldDebitReleases.
    ''' </summary>
    Public Function EndLoadOldDebitReleases(ByVal asyncResult As System.IAsyncResult) As Boolean
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),Boolean)
    End Function
    
    ''' <summary>
    ''' Takes and returns arrays of the same type. The result is a new array deserialized from the
    ''' reply, not the caller's array filled in place.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://debitservice.example/SecureService/DebitCards/GetLast4DigitCardNumbers", RequestNamespace:="https://debitservice.example/SecureService/DebitCards", ResponseNamespace:="https://debitservice.example/SecureService/DebitCards", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function GetLast4DigitCardNumbers(ByVal SiteCode As String, ByVal DebitReleaseLoads() As clWSDebitReleaseLoader, ByVal SecurityToken1 As String) As clWSDebitReleaseLoader()
        ' Sends 3 values, with DebitReleaseLoads at index 1.
        Dim results() As Object = Me.Invoke("GetLast4DigitCardNumbers", New Object() {SiteCode, DebitReleaseLoads, SecurityToken1})
        Return CType(results(0),clWSDebitReleaseLoader())
    End Function
    
    ''' <summary>
    ''' Begin form of GetLast4DigitCardNumbers. It takes the three request values, then callback and
    ''' asyncState.
    ''' </summary>
    Public Function BeginGetLast4DigitCardNumbers(ByVal SiteCode As String, ByVal DebitReleaseLoads() As clWSDebitReleaseLoader, ByVal SecurityToken1 As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("GetLast4DigitCardNumbers", New Object() {SiteCode, DebitReleaseLoads, SecurityToken1}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Returns the array deserialized from the reply to BeginGetLast4DigitCardNumbers.
    ''' </summary>
    Public Function EndGetLast4DigitCardNumbers(ByVal asyncResult As System.IAsyncResult) As clWSDebitReleaseLoader()
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),clWSDebitReleaseLoader())
    End Function
    
    ''' <summary>
    ''' Inserts BeginCCNum and EndCCNum as Strings between the array and the token. This class does
    ''' not compare or validate them.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://debitservice.example/SecureService/DebitCards/GetLast4DigitCardNumbersWithinRange", RequestNamespace:="https://debitservice.example/SecureService/DebitCards", ResponseNamespace:="https://debitservice.example/SecureService/DebitCards", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function GetLast4DigitCardNumbersWithinRange(ByVal SiteCode As String, ByVal DebitReleaseLoads() As clWSDebitReleaseLoader, ByVal BeginCCNum As String, ByVal EndCCNum As String, ByVal SecurityToken1 As String) As clWSDebitReleaseLoader()
        ' Sends 5 values, with BeginCCNum at index 2 and EndCCNum at 3, so the token moves to
        ' index 4.
        Dim results() As Object = Me.Invoke("GetLast4DigitCardNumbersWithinRange", New Object() {SiteCode, DebitReleaseLoads, BeginCCNum, EndCCNum, SecurityToken1})
        Return CType(results(0),clWSDebitReleaseLoader())
    End Function
    
    ''' <summary>
    ''' Begin form of GetLast4DigitCardNumbersWithinRange, taking the five request values, callback
    ''' and asyncState.
    ''' </summary>
    Public Function BeginGetLast4DigitCardNumbersWithinRange(ByVal SiteCode As String, ByVal DebitReleaseLoads() As clWSDebitReleaseLoader, ByVal BeginCCNum As String, ByVal EndCCNum As String, ByVal SecurityToken1 As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("GetLast4DigitCardNumbersWithinRange", New Object() {SiteCode, DebitReleaseLoads, BeginCCNum, EndCCNum, SecurityToken1}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Returns the clWSDebitReleaseLoader array from the paired Begin call.
    ''' </summary>
    Public Function EndGetLast4DigitCardNumbersWithinRange(ByVal asyncResult As System.IAsyncResult) As clWSDebitReleaseLoader()
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),clWSDebitReleaseLoader())
    End Function
    
    ''' <summary>
    ''' Puts the token first, then an array of Guid values, then the physical and the virtual ANI
    ''' and agent pairs grouped apart. IncludeBalances comes last. The reply is an array of
    ''' PhysicalVirtualPair.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://debitservice.example/SecureService/DebitCards/GetPhysicalVirtualPairs", RequestNamespace:="https://debitservice.example/SecureService/DebitCards", ResponseNamespace:="https://debitservice.example/SecureService/DebitCards", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function GetPhysicalVirtualPairs(ByVal SecurityToken1 As String, ByVal Guids() As System.Guid, ByVal ClientID As String, ByVal PhysicalANI As String, ByVal PhysicalAgentNumber As String, ByVal VirtualANI As String, ByVal VirtualAgentNumber As String, ByVal IncludeBalances As Boolean) As PhysicalVirtualPair()
        ' Sends 8 values: PhysicalANI and PhysicalAgentNumber at 3 and 4, VirtualANI and
        ' VirtualAgentNumber at 5 and 6. This grouping differs from the interleaved order of
        ' SaveSwipedCardEncrypted.
        Dim results() As Object = Me.Invoke("GetPhysicalVirtualPairs", New Object() {SecurityToken1, Guids, ClientID, PhysicalANI, PhysicalAgentNumber, VirtualANI, VirtualAgentNumber, IncludeBalances})
        Return CType(results(0),PhysicalVirtualPair())
    End Function
    
    ''' <summary>
    ''' Begin form of GetPhysicalVirtualPairs. It takes the eight request values, then callback and
    ''' asyncState.
    ''' </summary>
    Public Function BeginGetPhysicalVirtualPairs(ByVal SecurityToken1 As String, ByVal Guids() As System.Guid, ByVal ClientID As String, ByVal PhysicalANI As String, ByVal PhysicalAgentNumber As String, ByVal VirtualANI As String, ByVal VirtualAgentNumber As String, ByVal IncludeBalances As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("GetPhysicalVirtualPairs", New Object() {SecurityToken1, Guids, ClientID, PhysicalANI, PhysicalAgentNumber, VirtualANI, VirtualAgentNumber, IncludeBalances}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Returns the PhysicalVirtualPair array of BeginGetPhysicalVirtualPairs.
    ''' </summary>
    Public Function EndGetPhysicalVirtualPairs(ByVal asyncResult As System.IAsyncResult) As PhysicalVirtualPair()
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),PhysicalVirtualPair())
    End Function
    
    ''' <summary>
    ''' Uses the unnumbered SecurityToken element, like VirtualCardDebitLoad, and takes one resident
    ''' Guid. The reply is a GetVirtualCardBalanceResponse.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://debitservice.example/SecureService/DebitCards/GetVirtualCardBalance", RequestNamespace:="https://debitservice.example/SecureService/DebitCards", ResponseNamespace:="https://debitservice.example/SecureService/DebitCards", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function GetVirtualCardBalance(ByVal SecurityToken As String, ByVal ResidentGuid As System.Guid, ByVal VirtualANI As String, ByVal VirtualAgentNumber As String, ByVal ClientID As String) As GetVirtualCardBalanceResponse
        ' Sends 5 values, with ResidentGuid at index 1 and ClientID last at 4.
        Dim results() As Object = Me.Invoke("GetVirtualCardBalance", New Object() {SecurityToken, ResidentGuid, VirtualANI, VirtualAgentNumber, ClientID})
        Return CType(results(0),GetVirtualCardBalanceResponse)
    End Function
    
    ''' <summary>
    ''' Begin form of GetVirtualCardBalance. It takes the five request values, then callback and
    ''' asyncState.
    ''' </summary>
    Public Function BeginGetVirtualCardBalance(ByVal SecurityToken As String, ByVal ResidentGuid As System.Guid, ByVal VirtualANI As String, ByVal VirtualAgentNumber As String, ByVal ClientID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("GetVirtualCardBalance", New Object() {SecurityToken, ResidentGuid, VirtualANI, VirtualAgentNumber, ClientID}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Returns the GetVirtualCardBalanceResponse of BeginGetVirtualCardBalance.
    ''' </summary>
    Public Function EndGetVirtualCardBalance(ByVal asyncResult As System.IAsyncResult) As GetVirtualCardBalanceResponse
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),GetVirtualCardBalanceResponse)
    End Function
    
    ''' <summary>
    ''' Sends the token, then CardNumber and SiteCode, and reads a Boolean reply.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://debitservice.example/SecureService/DebitCards/SaveVirtualCard", RequestNamespace:="https://debitservice.example/SecureService/DebitCards", ResponseNamespace:="https://debitservice.example/SecureService/DebitCards", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function SaveVirtualCard(ByVal SecurityToken1 As String, ByVal CardNumber As String, ByVal SiteCode As String) As Boolean
        ' Sends 3 values. The token is first here, while the card operations above put it after
        ' the card fields.
        Dim results() As Object = Me.Invoke("SaveVirtualCard", New Object() {SecurityToken1, CardNumber, SiteCode})
        Return CType(results(0),Boolean)
    End Function
    
    ''' <summary>
    ''' Begin form of SaveVirtualCard. It takes the three request values, then callback and
    ''' asyncState.
    ''' </summary>
    Public Function BeginSaveVirtualCard(ByVal SecurityToken1 As String, ByVal CardNumber As String, ByVal SiteCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("SaveVirtualCard", New Object() {SecurityToken1, CardNumber, SiteCode}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Returns the Boolean reply of BeginSaveVirtualCard.
    ''' </summary>
    Public Function EndSaveVirtualCard(ByVal asyncResult As System.IAsyncResult) As Boolean
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),Boolean)
    End Function
    
    ''' <summary>
    ''' Puts the token first and takes the date range as Date values written as xsd:dateTime,
    ''' followed by the ANI, agent and client fields. The reply is a String.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://debitservice.example/SecureService/DebitCards/GetACHDaysForReconcile", RequestNamespace:="https://debitservice.example/SecureService/DebitCards", ResponseNamespace:="https://debitservice.example/SecureService/DebitCards", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function GetACHDaysForReconcile(ByVal SecurityToken1 As String, ByVal SiteCode As String, ByVal DateFrom As Date, ByVal DateTo As Date, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String) As String
        ' Sends 7 values, with DateFrom at index 2 and DateTo at 3.
        Dim results() As Object = Me.Invoke("GetACHDaysForReconcile", New Object() {SecurityToken1, SiteCode, DateFrom, DateTo, ANI, AgentNumber, ClientID})
        Return CType(results(0),String)
    End Function
    
    ''' <summary>
    ''' Begin form of GetACHDaysForReconcile, taking the seven request values, callback and
    ''' asyncState.
    ''' </summary>
    Public Function BeginGetACHDaysForReconcile(ByVal SecurityToken1 As String, ByVal SiteCode As String, ByVal DateFrom As Date, ByVal DateTo As Date, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("GetACHDaysForReconcile", New Object() {SecurityToken1, SiteCode, DateFrom, DateTo, ANI, AgentNumber, ClientID}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Returns the String reply of BeginGetACHDaysForReconcile.
    ''' </summary>
    Public Function EndGetACHDaysForReconcile(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),String)
    End Function
    
    ''' <summary>
    ''' ACHDate is a String, unlike the Date range of GetACHDaysForReconcile, so its text is sent
    ''' exactly as the caller formats it. The reply is an array of DebitReconcile.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("https://debitservice.example/SecureService/DebitCards/GetReconcileTransactions", RequestNamespace:="https://debitservice.example/SecureService/DebitCards", ResponseNamespace:="https://debitservice.example/SecureService/DebitCards", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function GetReconcileTransactions(ByVal SecurityToken1 As String, ByVal SiteCode As String, ByVal ACHDate As String, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String) As DebitReconcile()
        ' Sends 6 values, with ACHDate at index 2.
        Dim results() As Object = Me.Invoke("GetReconcileTransactions", New Object() {SecurityToken1, SiteCode, ACHDate, ANI, AgentNumber, ClientID})
        Return CType(results(0),DebitReconcile())
    End Function
    
    ''' <summary>
    ''' Begin form of GetReconcileTransactions. It takes the six request values, then callback and
    ''' asyncState.
    ''' </summary>
    Public Function BeginGetReconcileTransactions(ByVal SecurityToken1 As String, ByVal SiteCode As String, ByVal ACHDate As String, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("GetReconcileTransactions", New Object() {SecurityToken1, SiteCode, ACHDate, ANI, AgentNumber, ClientID}, callback, asyncState)
    End Function
    
    ''' <summary>
    ''' Returns the DebitReconcile array from BeginGetReconcileTransactions. If the reply value is
    ''' Nothing, the cast passes Nothing through rather than an empty array.
    ''' </summary>
    Public Function EndGetReconcileTransactions(ByVal asyncResult As System.IAsyncResult) As DebitReconcile()
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0),DebitReconcile())
    End Function
End Class
