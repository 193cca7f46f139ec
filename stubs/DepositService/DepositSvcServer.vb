' Stand-in for the maker's deposit service in its WCF form (AlvoZaKioskService.svc), which 020's
' OFACCheck reaches through ServiceWrappers.GetAlvoZaKioskSVC at the AlvoZaKioskSVCEndpoint option
' (resident screen: Bond CC Pay, Store Credit Card). The program binds it with binary message
' encoding (SOAP 1.2, WS-Addressing) over https, so this answers, on 127.0.0.1 over https with the
' certificate that stubs/DebitCardService/trust-certificate.sh makes and has this machine's Mono
' trust, binary messages read and written by the framework's own binary encoder. It answers the two
' calls of the OFAC check and keeps in memory the no-trade list and the accounts on hold, given at
' its start or opened here: CreateTemporaryAccount screens the depositor's name against the list and
' opens the account (put on hold when the name is listed), and OfacCheckAccount answers from the
' account whether it is on hold. The accounts of the site's
' residents reach the maker through the site's uploads to the transfer server, not here: an account
' this stand-in has not opened is taken for one of them, clean unless it was held at the start.
' Tokens and credentials are not checked.

Imports System.ServiceModel.Channels

Public Class DepositSvcServer
    Inherits HttpsServer

    Private Shared ReadOnly Types As XNamespace = "http://schemas.datacontract.org/2004/07/WebDeposits"

    Private ReadOnly _Encoder As MessageEncoder = New BinaryMessageEncodingBindingElement().CreateMessageEncoderFactory().Encoder
    Private ReadOnly _NoTrade As New List(Of String)
    Private ReadOnly _OnHold As New HashSet(Of Guid)

    ''' <summary>Port 0 takes a free port; CertificateFile is the server's PKCS#12 file (no password).</summary>
    Public Sub New(ByVal Port As Integer, ByVal CertificateFile As String)
        MyBase.New(Port, CertificateFile, "/AlvoZaKioskService.svc")
    End Sub

    ''' <summary>Each entry is an account's GUID, put on hold, or a name ("First Last") put on the no-trade list.</summary>
    Public Sub Hold(ByVal ParamArray Entries() As String)
        SyncLock Me
            For Each Entry As String In Entries
                Dim g As Guid
                If Guid.TryParse(Entry, g) Then _OnHold.Add(g) Else _NoTrade.Add(NameKey(Entry))
            Next
        End SyncLock
    End Sub

    Private Shared Function NameKey(ByVal Name As String) As String
        Return String.Join(" ", Name.ToUpperInvariant.Split({" "c}, StringSplitOptions.RemoveEmptyEntries))
    End Function

    Protected Overrides Function Respond(ByVal Headers As String, ByVal Body As Byte(), ByRef ContentType As String, ByRef Status As String) As Byte()
        Using Reply As Message = Answer(_Encoder.ReadMessage(New MemoryStream(Body), Integer.MaxValue, _Encoder.ContentType), Status), Out As New MemoryStream
            _Encoder.WriteMessage(Reply, Out)
            ContentType = _Encoder.ContentType
            Return Out.ToArray
        End Using
    End Function

    ''' <summary>The reply to a request, under the operation's reply action and relating to its message; a fault sets Status.</summary>
    Private Function Answer(ByVal Request As Message, ByRef Status As String) As Message
        Dim Reply As Message
        Try
            Dim Call1 As XElement = CType(XNode.ReadFrom(Request.GetReaderAtBodyContents()), XElement)
            Dim Result As XElement
            SyncLock Me
                Result = New XElement(Call1.Name.Namespace + (Call1.Name.LocalName & "Result"), New XAttribute(XNamespace.Xmlns + "a", Types.NamespaceName), Handle(Call1))
            End SyncLock
            Reply = Message.CreateMessage(Request.Version, Request.Headers.Action & "Response", New XElement(Call1.Name.Namespace + (Call1.Name.LocalName & "Response"), Result).CreateReader())
        Catch ex As Exception
            Status = "500 Internal Server Error"
            Reply = Message.CreateMessage(Request.Version, System.ServiceModel.FaultCode.CreateReceiverFaultCode("InternalServiceFault", ""), ex.Message, Nothing)
        End Try
        Reply.Headers.RelatesTo = Request.Headers.MessageId
        Return Reply
    End Function

    Private Shared Function Arg(ByVal Call1 As XElement, ByVal Name As String) As XElement
        Return Call1.Elements.First(Function(e) e.Name.LocalName = Name)
    End Function

    Private Shared Function Field(ByVal Record As XElement, ByVal Name As String) As String
        Dim e As XElement = Record.Elements.FirstOrDefault(Function(x) x.Name.LocalName = Name)
        Return If(e Is Nothing, "", e.Value)
    End Function

    ''' <summary>The members of the operation's result, in the data contract's (alphabetical) order.</summary>
    Private Function Handle(ByVal Call1 As XElement) As XElement()
        Select Case Call1.Name.LocalName
            Case "CreateTemporaryAccount"
                Dim Details As XElement = Arg(Call1, "AccountDetails")
                Dim Name As String = NameKey(Field(Details, "FirstName") & " " & Field(Details, "LastName"))
                If Name = "" Then Return {New XElement(Types + "AccountGuid", Guid.Empty), New XElement(Types + "ErrorMessage", "A first or last name is needed."), New XElement(Types + "Success", False)}
                Dim Account As Guid = Guid.NewGuid
                Dim Listed As Boolean = _NoTrade.Contains(Name)
                If Listed Then _OnHold.Add(Account)
                Return {New XElement(Types + "AccountGuid", Account), New XElement(Types + "ErrorMessage", If(Listed, "OFAC: the name matches the no-trade list; the account is on hold.", "")), New XElement(Types + "Success", Not Listed)}
            Case "OfacCheckAccount"
                Dim Account As Guid = Guid.Parse(Arg(Call1, "AccountGUID").Value)
                Dim Held As Boolean = _OnHold.Contains(Account)
                Return {New XElement(Types + "Hit", Held), New XElement(Types + "Message", If(Held, "The account is on OFAC hold.", "")), New XElement(Types + "ResponseCode", "Success")}
            Case Else
                Throw New NotSupportedException(Call1.Name.LocalName & " is not served by the deposit service stand-in.")
        End Select
    End Function

End Class
