' Stand-in for the maker's credit card service (ccservicelegacy.asmx), a billing service the
' program reaches through the proxy 020_libLockdown/src/CCService (CCServiceLegacy) at the
' CCServiceEndpoint option: 020's CreditCard (Store Credit Card and the release of a stored card on
' the resident screen, Bond CC Pay, 005's card payments) and Program › Testing › Payment Method
' Test. It answers, over SOAP 1.1 on http://127.0.0.1:PORT/secureservice/ccservicelegacy.asmx,
' the operations these callers make: SaveSwipedCardEncrypted, GetPaymentMethodByUniqueID,
' DeletePaymentMethod, GetPaymentMethodsV2, AuthorizeCreditCard and GetCCResponseSecure. It keeps
' in memory the payment methods saved for each resident's GUID (a swipe's "encrypted" tracks are
' read as plain track data, as no reader key is here: the card number, holder and expiry give the
' masked account and card type) and every charge by its transaction GUID. A charge of a stored
' card is declined unless a test's own call has set Approves; no start option, setting or file
' approves. The wrapped call's namespace is answered in kind; the record types' fields are in the
' proxy's types namespace. Passwords and credentials are not checked.

Public Class CreditCardServer
    Inherits SoapServer

    Private Shared ReadOnly Types As XNamespace = "http://secure.alvoza.com/Legacy"

    Private Class Method
        Public ID As Integer
        Public Owner As Guid
        Public Ticket As Guid
        Public Type As String
        Public Number As String
        Public FirstName As String
        Public LastName As String
        Public ExMonth As String
        Public ExYear As String
        Public CardType As String
    End Class

    Private Class Charge
        Public TransactionGUID As Guid
        Public Response As String
        Public GCNumber As Integer
        Public TransactionID As Integer
        Public Authorization As String
        Public Message As String
        Public Last4 As String
        Public Depositor As String
        Public Total As Integer
        Public Fee As Integer
    End Class

    Private ReadOnly _Methods As New List(Of Method)
    Private ReadOnly _Charges As New List(Of Charge)
    Private _LastID As Integer
    Private _LastGiftCard As Integer = 100000

    ''' <summary>Charges are approved only while a test's own call has set this.</summary>
    Public Property Approves As Boolean

    ''' <summary>Where each card saved or charged is reported (the console of the started program).</summary>
    Public Log As TextWriter = TextWriter.Null

    ''' <summary>Port 0 takes a free port.</summary>
    Public Sub New(ByVal Port As Integer)
        MyBase.New(Port, "/secureservice/ccservicelegacy.asmx")
    End Sub

    Private Shared Function Arg(ByVal Record As XElement, ByVal Name As String) As String
        Dim e As XElement = Record.Elements.FirstOrDefault(Function(x) x.Name.LocalName = Name)
        Return If(e Is Nothing, "", e.Value)
    End Function

    Private Shared Function Track(ByVal Call1 As XElement, ByVal Name As String) As String
        Dim Value As String = Arg(Call1, Name)
        Return If(Value = "", "", Text.Encoding.ASCII.GetString(Convert.FromBase64String(Value)))
    End Function

    ''' <summary>The card's type by its number, "" when it is no credit card.</summary>
    Private Shared Function CardTypeOf(ByVal Number As String) As String
        If Number.StartsWith("4") AndAlso (Number.Length = 13 OrElse Number.Length = 16) Then Return "Visa"
        If Number.StartsWith("5") AndAlso Number.Length = 16 Then Return "MasterCard"
        If (Number.StartsWith("34") OrElse Number.StartsWith("37")) AndAlso Number.Length = 15 Then Return "AMEX"
        If Number.StartsWith("6011") AndAlso Number.Length = 16 Then Return "Discover"
        Return ""
    End Function

    ''' <summary>
    ''' The card of the swipe's tracks: track 1 ("%B" number "^" LAST/FIRST "^" YYMM …), else track 2
    ''' (";" number "=" YYMM …). Nothing when neither holds a card number.
    ''' </summary>
    Private Shared Function CardOf(ByVal Track1 As String, ByVal Track2 As String) As Method
        Dim m As Text.RegularExpressions.Match = Text.RegularExpressions.Regex.Match(Track1, "B(\d{12,19})\^([^/^]*)/?([^^]*)\^(\d\d)(\d\d)")
        If m.Success Then Return New Method With {.Number = m.Groups(1).Value, .LastName = m.Groups(2).Value.Trim, .FirstName = m.Groups(3).Value.Trim, .ExYear = m.Groups(4).Value, .ExMonth = m.Groups(5).Value}
        m = Text.RegularExpressions.Regex.Match(Track2, ";?(\d{12,19})=(\d\d)(\d\d)")
        If m.Success Then Return New Method With {.Number = m.Groups(1).Value, .LastName = "", .FirstName = "", .ExYear = m.Groups(2).Value, .ExMonth = m.Groups(3).Value}
        Return Nothing
    End Function

    Private Shared Function GuidOf(ByVal Value As String) As Guid
        Dim g As Guid
        Return If(Guid.TryParse(Value, g), g, Guid.Empty)
    End Function

    Private Function MethodOf(ByVal Owner As String, ByVal Find As Func(Of Method, Boolean)) As Method
        Return _Methods.FirstOrDefault(Function(x) x.Owner = GuidOf(Owner) AndAlso Find(x))
    End Function

    Private Shared Function Masked(ByVal Number As String) As String
        Return New String("X"c, Number.Length - 4) & Number.Substring(Number.Length - 4)
    End Function

    Private Shared Function Record(ByVal Name As XName, ByVal m As Method) As XElement
        Return New XElement(Name, New XElement(Types + "Name", (m.FirstName & " " & m.LastName).Trim), New XElement(Types + "MaskedAccount", Masked(m.Number)),
                            New XElement(Types + "PaymentTicket", m.Ticket), New XElement(Types + "FirstName", m.FirstName), New XElement(Types + "LastName", m.LastName),
                            New XElement(Types + "MiddleName", ""), New XElement(Types + "Suffix", ""), New XElement(Types + "Address1", ""), New XElement(Types + "Address2", ""),
                            New XElement(Types + "City", ""), New XElement(Types + "State", ""), New XElement(Types + "ZIP", ""), New XElement(Types + "Type", m.Type),
                            New XElement(Types + "ExMonth", m.ExMonth), New XElement(Types + "ExYear", m.ExYear), New XElement(Types + "IsSubscriptionMethod", "false"),
                            New XElement(Types + "ID", m.ID), New XElement(Types + "CardType", m.CardType))
    End Function

    ''' <summary>The result element of the call.</summary>
    Protected Overrides Function Handle(ByVal Call1 As XElement) As Object
        Dim Result As XName = Call1.Name.Namespace + (Call1.Name.LocalName & "Result")
        Dim m As Method
        Select Case Call1.Name.LocalName
            Case "SaveSwipedCardEncrypted"
                ' -1: the tracks hold no card; -2: the card is no credit card.
                m = CardOf(Track(Call1, "Track1"), Track(Call1, "Track2"))
                If m Is Nothing Then Return New XElement(Result, -1)
                m.CardType = CardTypeOf(m.Number)
                If m.CardType = "" Then Return New XElement(Result, -2)
                _LastID += 1
                m.ID = _LastID
                m.Owner = GuidOf(Arg(Call1, "ResidentGUID"))
                m.Ticket = Guid.NewGuid
                m.Type = Arg(Call1, "Type")
                _Methods.Add(m)
                Log.WriteLine("Saved payment method " & m.ID & " (" & m.CardType & " " & Masked(m.Number) & ") for " & m.Owner.ToString)
                Return New XElement(Result, m.ID)
            Case "GetPaymentMethodByUniqueID"
                m = MethodOf(Arg(Call1, "UserGUID"), Function(x) x.ID.ToString = Arg(Call1, "PaymentMethodID"))
                Return If(m Is Nothing, Nothing, Record(Result, m))
            Case "GetPaymentMethodsV2"
                Return New XElement(Result, _Methods.Where(Function(x) x.Owner = GuidOf(Arg(Call1, "UserGUID"))).Select(Function(x) Record(Call1.Name.Namespace + "WSPaymentMethod2", x)))
            Case "DeletePaymentMethod"
                m = MethodOf(Arg(Call1, "OwnerGUID"), Function(x) x.Ticket = GuidOf(Arg(Call1, "PaymentTicket")))
                If m IsNot Nothing Then
                    _Methods.Remove(m)
                    Log.WriteLine("Deleted payment method " & m.ID & " of " & m.Owner.ToString)
                End If
                Return New XElement(Result, If(m Is Nothing, "false", "true"))
            Case "AuthorizeCreditCard"
                Dim Request As XElement = Call1.Elements.First(Function(e) e.Name.LocalName = "Request")
                m = MethodOf(Arg(Call1, "RecipientGUID"), Function(x) x.Ticket = GuidOf(Arg(Request, "PaymentMethodTicket")))
                Dim c As New Charge With {.TransactionGUID = GuidOf(Arg(Request, "TransactionGUID")), .Depositor = Arg(Request, "DepositorName"),
                                          .Total = CInt(Arg(Request, "TotalAmount")), .Fee = CInt(Arg(Request, "FeeAmount")), .Authorization = "", .Last4 = ""}
                If m Is Nothing Then
                    c.Response = "ProcessingError"
                    c.Message = "The payment method was not found."
                ElseIf Not Approves Then
                    c.Response = "TransactionDeclined"
                    c.Message = "This transaction has been declined."
                    c.Last4 = m.Number.Substring(m.Number.Length - 4)
                Else
                    c.Response = "TransactionApproved"
                    c.Message = "This transaction has been approved."
                    c.Last4 = m.Number.Substring(m.Number.Length - 4)
                    _LastGiftCard += 1
                    c.GCNumber = _LastGiftCard
                    c.TransactionID = _Charges.Count + 1
                    c.Authorization = "A" & c.TransactionID.ToString("00000")
                End If
                _Charges.Add(c)
                Log.WriteLine("Charge " & c.TransactionGUID.ToString & " of " & c.Total & " cents: " & c.Response)
                Return New XElement(Result, New XElement(Types + "CCResponse", c.Response), New XElement(Types + "ResponseReasonCode", ""), New XElement(Types + "GCNumber", c.GCNumber),
                                    New XElement(Types + "TransactionID", c.TransactionID), New XElement(Types + "CCTransactionID", c.TransactionID), New XElement(Types + "CCAuthorization", c.Authorization),
                                    New XElement(Types + "Message", c.Message))
            Case "GetCCResponseSecure"
                Dim Found As List(Of Charge) = _Charges.Where(Function(x) x.TransactionGUID = GuidOf(Arg(Call1, "TransGUID"))).ToList
                Return New XElement(Result, New XElement(Types + "Transactions", Found.Select(Function(c) New XElement(Types + "CCTransactionResponse",
                                    New XElement(Types + "CCResponse", c.Response), New XElement(Types + "ResponseReasonCode", ""), New XElement(Types + "GCNumber", c.GCNumber),
                                    New XElement(Types + "TransactionGUID", c.TransactionGUID), New XElement(Types + "CCTransactionID", c.TransactionID), New XElement(Types + "CCAuthorization", c.Authorization),
                                    New XElement(Types + "Message", c.Message), New XElement(Types + "Last4CC", c.Last4), New XElement(Types + "Depositor", c.Depositor),
                                    New XElement(Types + "TotalAmount", c.Total), New XElement(Types + "FeeAmount", c.Fee)))),
                                    New XElement(Types + "RequestResult", If(Found.Count > 0, "Success", "ErrorRetrievingData")))
            Case Else
                Throw New NotSupportedException(Call1.Name.LocalName & " is not served by the credit card service stand-in.")
        End Select
    End Function

End Class
