' Stand-in for the debit card vendor's tokenized card service (TokenizedDebitCardsService.svc), the
' WCF service of the Caldenex path that 020's DebitCardsTokenized reaches through
' ServiceWrappers.GetDebitCardsTokenized at the TokenizedDebitServiceEndpoint option. The program
' binds it with WSHttpBinding, transport security and MTOM, so this answers SOAP 1.2 with
' WS-Addressing in MTOM (multipart/related) messages over https on 127.0.0.1, with the
' certificate that trust-certificate.sh makes and has this machine's Mono trust. It answers the
' operations the program calls and keeps in memory the cards the vendor issued to the site (by
' proxy name), their holders, balances and every load and unload, so each answer is computed from
' the calls before it: a card is registered or activated to one resident, loaded and unloaded for
' him, and a graduated card takes no more loads; the ACH batches are one a day of the loads and
' unloads. Amounts are dollars ("25.00") in the load requests and the answers, cents in the unload
' requests and the batches. Credentials are not checked.

Imports System.Text.RegularExpressions

Public Class TokenizedDebitCardServer
    Inherits HttpsServer

    Private Shared ReadOnly Soap As XNamespace = "http://www.w3.org/2003/05/soap-envelope"
    Private Shared ReadOnly Wsa As XNamespace = "http://www.w3.org/2005/08/addressing"
    Private Shared ReadOnly Service As XNamespace = "http://tempuri.org/"
    Private Shared ReadOnly Types As XNamespace = "http://schemas.datacontract.org/2004/07/Services"
    Private Shared ReadOnly Invariant As Globalization.CultureInfo = Globalization.CultureInfo.InvariantCulture

    Private Class Card
        Public ProxyName As String
        Public ResidentGUID As String = ""
        Public Graduated As Boolean
        Public Balance As Long
    End Class

    ''' <summary>A load (cents above 0) or an unload (below 0).</summary>
    Private Class Entry
        Public Card As Card
        Public Amount As Long
        Public Reference As Integer
        Public Posted As Date
    End Class

    Private ReadOnly _Cards As New List(Of Card)
    Private ReadOnly _Entries As New List(Of Entry)

    ''' <summary>Port 0 takes a free port; CertificateFile is the server's PKCS#12 file (no password).</summary>
    Public Sub New(ByVal Port As Integer, ByVal CertificateFile As String)
        MyBase.New(Port, CertificateFile, "/TokenizedDebitCardsService.svc")
    End Sub

    ''' <summary>Cards the vendor issues to the site, held by nobody, by their proxy names.</summary>
    Public Sub Issue(ByVal ParamArray ProxyNames() As String)
        SyncLock Me
            For Each Name As String In ProxyNames
                _Cards.Add(New Card With {.ProxyName = Name.Trim})
            Next
        End SyncLock
    End Sub

    Protected Overrides Function Respond(ByVal Headers As String, ByVal Body As Byte(), ByRef ContentType As String, ByRef Status As String) As Byte()
        Return Mtom(Answer(Text.Encoding.UTF8.GetString(Body), Status), ContentType)
    End Function

    ''' <summary>The answer envelope to a request (its envelope read from the MTOM package or plain SOAP); a fault sets Status.</summary>
    Private Function Answer(ByVal Request As String, ByRef Status As String) As XElement
        Dim MessageID As String = ""
        Dim Action As String
        Dim Body As Object
        Try
            Dim m As Match = Regex.Match(Request, "<([\w.-]+:|)Envelope[\s>][\s\S]*</\1Envelope>")
            Dim Envelope As XElement = XElement.Parse(m.Value)
            Dim Header As XElement = Envelope.Element(Soap + "Header")
            If Header IsNot Nothing AndAlso Header.Element(Wsa + "MessageID") IsNot Nothing Then MessageID = Header.Element(Wsa + "MessageID").Value
            Dim Call1 As XElement = Envelope.Element(Soap + "Body").Elements.First
            Dim Name As String = Call1.Name.LocalName
            Dim Info As XElement = Call1.Element(Service + "RequestInfo")
            Dim Result As XElement
            SyncLock Me
                Result = New XElement(Service + (Name & "Result"), New XAttribute(XNamespace.Xmlns + "b", Types.NamespaceName), Handle(Name, Info))
            End SyncLock
            Action = "http://tempuri.org/ITokenizedDebitCards/" & Name & "Response"
            Body = New XElement(Service + (Name & "Response"), Result)
        Catch ex As Exception
            Status = "500 Internal Server Error"
            Action = "http://www.w3.org/2005/08/addressing/soap/fault"
            Body = New XElement(Soap + "Fault", New XElement(Soap + "Code", New XElement(Soap + "Value", "s:Receiver")),
                                New XElement(Soap + "Reason", New XElement(Soap + "Text", New XAttribute(XNamespace.Xml + "lang", "en"), ex.Message)))
        End Try
        Return New XElement(Soap + "Envelope", New XAttribute(XNamespace.Xmlns + "s", Soap.NamespaceName), New XAttribute(XNamespace.Xmlns + "a", Wsa.NamespaceName),
                            New XElement(Soap + "Header", New XElement(Wsa + "Action", New XAttribute(Soap + "mustUnderstand", "1"), Action),
                                         If(MessageID = "", Nothing, New XElement(Wsa + "RelatesTo", MessageID))),
                            New XElement(Soap + "Body", Body))
    End Function

    Private Shared Function Field(ByVal Info As XElement, ByVal Name As String) As String
        Dim e As XElement = If(Info Is Nothing, Nothing, Info.Element(Types + Name))
        Return If(e Is Nothing, "", e.Value)
    End Function

    Private Shared Function Dollars(ByVal Cents As Long) As String
        Return (Cents / 100D).ToString("0.00", Invariant)
    End Function

    ''' <summary>The members of a load or inquiry answer, in the data contract's (alphabetical) order.</summary>
    Private Shared Function Reply(ByVal c As Card, ByVal ErrorMessage As String) As XElement()
        Return {New XElement(Types + "AmountString", If(c Is Nothing OrElse ErrorMessage <> "", "0.00", Dollars(c.Balance))),
                New XElement(Types + "ErrorMessage", ErrorMessage), New XElement(Types + "Success", ErrorMessage = "")}
    End Function

    ''' <summary>The members of the operation's result.</summary>
    Private Function Handle(ByVal Name As String, ByVal Info As XElement) As XElement()
        If Name = "GetBatches" Then Return Batches(Field(Info, "SinceDate"))
        Dim c As Card = _Cards.FirstOrDefault(Function(x) x.ProxyName <> "" AndAlso x.ProxyName = Field(Info, "ProxyCardName").Trim)
        Dim Resident As String = Field(Info, "ResidentGUID")
        Dim Message As String = ""
        Dim Amount As Decimal
        If c Is Nothing Then
            Message = "Unknown card."
        ElseIf c.Graduated AndAlso Name <> "AccountInquiry" AndAlso Name <> "UnloadForVoid" Then
            Message = "The card has graduated from work release."
        ElseIf Name <> "AccountInquiry" AndAlso Name <> "WorkReleaseGraduate" AndAlso c.ResidentGUID <> "" AndAlso Not String.Equals(c.ResidentGUID, Resident, StringComparison.OrdinalIgnoreCase) Then
            Message = "The card is held by another cardholder."
        End If
        Select Case Name
            Case "AccountInquiry"
                Return Reply(c, Message)
            Case "RegisterPerDiemCard", "RegisterDirectDepositCard", "ActivateAndLoad", "Load"
                If Message = "" AndAlso Name = "Load" AndAlso c.ResidentGUID = "" Then Message = "The card is not activated."
                If Message = "" AndAlso Name.Contains("Load") AndAlso (Not Decimal.TryParse(Field(Info, "Amount"), Globalization.NumberStyles.Number, Invariant, Amount) OrElse Amount <= 0) Then Message = "Invalid load amount."
                If Message = "" AndAlso Name <> "Load" Then c.ResidentGUID = Resident
                If Message = "" AndAlso Name.Contains("Load") Then Post(c, CLng(Amount * 100))
                Return Reply(c, Message)
            Case "UnloadForVoid"
                Dim Cents As Long
                If Message = "" AndAlso (Not Long.TryParse(Field(Info, "AmountLong"), Cents) OrElse Cents <= 0) Then Message = "Invalid amount."
                If Message = "" AndAlso Cents > c.Balance Then Message = "Insufficient funds on the card."
                If Message = "" Then Post(c, -Cents)
                Return {New XElement(Types + "ErrorMessage", Message), New XElement(Types + "Success", Message = "")}
            Case "WorkReleaseGraduate"
                If Message = "" Then c.Graduated = True
                Return {New XElement(Types + "ErrorMessage", Message), New XElement(Types + "Success", Message = "")}
            Case Else
                Throw New NotSupportedException(Name & " is not served by the tokenized debit card service stand-in.")
        End Select
    End Function

    Private Sub Post(ByVal c As Card, ByVal Cents As Long)
        c.Balance += Cents
        _Entries.Add(New Entry With {.Card = c, .Amount = Cents, .Reference = _Entries.Count + 1, .Posted = Now})
    End Sub

    ''' <summary>One ACH batch a day, from the day given (MM/dd/yyyy) on, of the day's loads and unloads.</summary>
    Private Function Batches(ByVal SinceDate As String) As XElement()
        Dim Since As Date
        If Not Date.TryParseExact(SinceDate, "MM/dd/yyyy", Invariant, Globalization.DateTimeStyles.None, Since) Then
            Return {New XElement(Types + "Batches"), New XElement(Types + "ErrorMessage", "Invalid date."), New XElement(Types + "Success", False)}
        End If
        Dim List As New XElement(Types + "Batches")
        For Each Day As IGrouping(Of Date, Entry) In _Entries.Where(Function(e) e.Posted.Date >= Since).GroupBy(Function(e) e.Posted.Date)
            Dim ID As String = Day.Key.ToString("yyyyMMdd")
            List.Add(New XElement(Types + "ITokenizedDebitCards.Batch",
                                  New XElement(Types + "BatchAmount", Day.Sum(Function(e) e.Amount)),
                                  New XElement(Types + "BatchDate", XmlConvert.ToString(Day.Key, XmlDateTimeSerializationMode.Unspecified)),
                                  New XElement(Types + "BatchID", ID),
                                  New XElement(Types + "Transactions", Day.Select(
                                      Function(e) New XElement(Types + "ITokenizedDebitCards.BatchTransaction",
                                                               New XElement(Types + "Amount", e.Amount), New XElement(Types + "BatchID", ID),
                                                               New XElement(Types + "CardProxyNumber", e.Card.ProxyName), New XElement(Types + "ReferenceNumber", e.Reference),
                                                               New XElement(Types + "TransactionDate", XmlConvert.ToString(e.Posted, XmlDateTimeSerializationMode.Unspecified)))))))
        Next
        Return {List, New XElement(Types + "ErrorMessage", ""), New XElement(Types + "Success", True)}
    End Function

End Class
