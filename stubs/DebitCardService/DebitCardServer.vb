' Stand-in for the debit card vendor's SecureDebitCards web service (DebitCards.asmx), a payment
' service the program reaches through the proxy of 016_libDebitCardsSecureDebitCards
' (libDebitCards.ModGeneral) at its DebitCardEndpoint option. It answers, over SOAP 1.1 on
' http://127.0.0.1:PORT/DebitCards.asmx, the operations the library calls, and keeps in memory
' the cards the vendor issued to the site, their holders and balances, the residents' virtual
' cards and every load, so each answer is computed from the calls before it. A card is known by
' its number (a swipe's "encrypted" tracks are read as plain track data: no reader key is here);
' a load is known by the GUID given to it, which the program keeps as the release's card GUID; a
' resident's virtual card is opened by its first load. Amounts are cents. The wrapped call's
' namespace is answered in kind; the record types' fields are in the proxy's types namespace.
' Credentials are not checked.

Public Class DebitCardServer
    Inherits SoapServer

    Private Shared ReadOnly Types As XNamespace = "https://secure.alvoza.com/SecureService/DebitCards"

    Private Class Card
        Public ID As Integer
        Public Number As String = ""
        Public ResidentGUID As String = ""
        Public IsVirtual As Boolean
        Public FirstName As String = ""
        Public LastName As String = ""
        Public Address1 As String = ""
        Public City As String = ""
        Public State As String = ""
        Public Zip As String = ""
        Public Balance As Long
        Public ReadOnly Property Holder As String
            Get
                Return (FirstName & " " & LastName).Trim
            End Get
        End Property
    End Class

    Private Class Load
        Public GUID As String
        Public Card As Card
        Public Amount As Long
        Public Posted As Date
        Public ANI As String
    End Class

    Private ReadOnly _Cards As New List(Of Card)
    Private ReadOnly _Loads As New List(Of Load)

    ''' <summary>Port 0 takes a free port.</summary>
    Public Sub New(ByVal Port As Integer)
        MyBase.New(Port, "/DebitCards.asmx")
    End Sub

    ''' <summary>Cards the vendor issues to the site, held by nobody, by their numbers.</summary>
    Public Sub Issue(ByVal ParamArray Numbers() As String)
        SyncLock Me
            For Each Number As String In Numbers
                NewCard(Number, False)
            Next
        End SyncLock
    End Sub

    Private Shared Function Field(ByVal Record As XElement, ByVal Name As String) As String
        Dim e As XElement = Record.Elements.FirstOrDefault(Function(x) x.Name.LocalName = Name)
        Return If(e Is Nothing, "", e.Value)
    End Function

    ''' <summary>The result element of the call.</summary>
    Protected Overrides Function Handle(ByVal Call1 As XElement) As Object
        Dim Name As String = Call1.Name.LocalName
        Dim Result As XName = Call1.Name.Namespace + (Name & "Result")
        Dim c As Card
        Dim Amount As Long
        Select Case Name
            Case "DebitCardInquiry4"
                c = CardOf(Call1)
                If c Is Nothing Then Return Release(Result, Nothing, "", "Unknown card.")
                Return Release(Result, c, "", "")
            Case "ChangeDebitCardInformation4"
                c = CardOf(Call1)
                If c Is Nothing Then Return Release(Result, Nothing, "", "Unknown card.")
                Hold(c, Field(Call1, "FirstName"), Field(Call1, "LastName"), Call1)
                Return Release(Result, c, "", "")
            Case "LoadDebitCard5"
                c = CardOf(Call1)
                If c Is Nothing Then Return Release(Result, Nothing, "", "Unknown card.")
                If Not Long.TryParse(Field(Call1, "LoadAmount"), Amount) OrElse Amount <= 0 Then Return Release(Result, c, "", "Invalid load amount.")
                Return Release(Result, c, Post(c, Amount, Call1).GUID, "")
            Case "CardlessDebitInquiry4"
                Dim l As Load = _Loads.FirstOrDefault(Function(x) x.GUID = Field(Call1, "CardGUID"))
                If l Is Nothing Then Return Release(Result, Nothing, "", "Unknown card.")
                Return Release(Result, l.Card, l.GUID, "")
            Case "GetLast4DigitsEncrypt"
                c = CardOf(Call1)
                Return New XElement(Result, If(c Is Nothing, "", Last4(c.Number)))
            Case "GetLast4DigitCardNumbers"
                Dim Found As New XElement(Result)
                For Each g As String In Call1.Elements.First(Function(e) e.Name.LocalName = "DebitReleaseLoads").Elements.Select(Function(e) Field(e, "GUID"))
                    Dim l As Load = _Loads.FirstOrDefault(Function(x) x.GUID = g AndAlso Not x.Card.IsVirtual)
                    If l IsNot Nothing Then Found.Add(New XElement(Result.Namespace + "clWSDebitReleaseLoader", New XElement(Types + "CardNumber", Last4(l.Card.Number)), New XElement(Types + "GUID", g)))
                Next
                Return Found
            Case "SaveSwipedCardEncrypted"
                ' The resident's own card, stored as his physical card beside a virtual card.
                Dim Number As String = TrackNumber(Call1, "Track1", "Track2")
                If Number = "" Then Return New XElement(Result, False)
                c = If(_Cards.FirstOrDefault(Function(x) x.Number = Number), NewCard(Number, False))
                c.ResidentGUID = Field(Call1, "ResidentGUID")
                Hold(c, Field(Call1, "InmateFirstName"), Field(Call1, "InmateLastName"), Call1)
                If VirtualOf(c.ResidentGUID) Is Nothing Then NewCard("", True).ResidentGUID = c.ResidentGUID
                Return New XElement(Result, True)
            Case "GetVirtualCardBalance"
                c = VirtualOf(Field(Call1, "ResidentGuid"))
                Return New XElement(Result, New XElement(Types + "Response", If(c Is Nothing, "Failure", "Success")), New XElement(Types + "Balance", If(c Is Nothing, 0, c.Balance)))
            Case "LoadVirtualDebitCardless2"
                ' The virtual card's number is the resident's GUID; the first load opens it.
                If Not Long.TryParse(Field(Call1, "LoadAmount"), Amount) OrElse Amount <= 0 Then Return New XElement(Result, "")
                c = VirtualOf(Field(Call1, "CardNumber"))
                If c Is Nothing Then
                    c = NewCard("", True)
                    c.ResidentGUID = Field(Call1, "CardNumber")
                End If
                Return New XElement(Result, Post(c, Amount, Call1).GUID)
            Case "DebitCreditTrustVirtual"
                c = VirtualOf(Field(Call1, "ResidentGUID"))
                Dim Message As String = ""
                If c Is Nothing Then
                    Message = "The resident has no virtual card."
                ElseIf Not Long.TryParse(Field(Call1, "Amount"), Amount) OrElse Amount <= 0 Then
                    Message = "Invalid amount."
                ElseIf Amount > c.Balance Then
                    Message = "Insufficient funds on the virtual card."
                End If
                Dim Id As String = If(Message = "", Post(c, -Amount, Call1).GUID, "")
                Return New XElement(Result, New XElement(Types + "Success", Message = ""), New XElement(Types + "TransactionID", Id), New XElement(Types + "Message", Message))
            Case "CardToCard"
                c = _Cards.FirstOrDefault(Function(x) CStr(x.ID) = Field(Call1, "CardGUID"))
                Dim ToCard As Card = _Cards.FirstOrDefault(Function(x) CStr(x.ID) = Field(Call1, "ToCardGUID"))
                If c Is Nothing OrElse ToCard Is Nothing OrElse Not Long.TryParse(Field(Call1, "Amount"), Amount) OrElse Amount <= 0 OrElse Amount > c.Balance Then Return New XElement(Result, False)
                Post(c, -Amount, Call1)
                Post(ToCard, Amount, Call1)
                Return New XElement(Result, True)
            Case "GetPhysicalVirtualPairs"
                Dim Pairs As New XElement(Result)
                Dim Balances As Boolean = Field(Call1, "IncludeBalances") = "true"
                For Each g As String In Call1.Elements.First(Function(e) e.Name.LocalName = "Guids").Elements.Select(Function(e) e.Value)
                    Dim Physical As Card = _Cards.FirstOrDefault(Function(x) Not x.IsVirtual AndAlso x.ResidentGUID = g)
                    Dim Virtual As Card = VirtualOf(g)
                    If Physical Is Nothing OrElse Virtual Is Nothing Then Continue For
                    Pairs.Add(New XElement(Result.Namespace + "PhysicalVirtualPair", New XElement(Types + "ResidentGUID", g),
                                           PaymentMethod("PhysicalCard", Physical), PaymentMethod("VirtualCard", Virtual),
                                           New XElement(Types + "PhysicalCardBalance", If(Balances, CStr(Physical.Balance), "")),
                                           New XElement(Types + "VirtualCardBalance", If(Balances, CStr(Virtual.Balance), ""))))
                Next
                Return Pairs
            Case "GetACHDaysForReconcile"
                ' One ACH batch a day: the vendor draws the day's loads made under the ANI from the site's bank.
                Dim Days As New XElement("transactions")
                Dim First As Date = XmlConvert.ToDateTime(Field(Call1, "DateFrom"), XmlDateTimeSerializationMode.Local).Date
                Dim Last As Date = XmlConvert.ToDateTime(Field(Call1, "DateTo"), XmlDateTimeSerializationMode.Local).Date
                For Each Batch As IGrouping(Of Date, Load) In Loaded(Field(Call1, "ANI")).Where(Function(l) l.Posted.Date >= First AndAlso l.Posted.Date <= Last).GroupBy(Function(l) l.Posted.Date)
                    Days.Add(New XElement("transaction", New XElement("transaction_id", "ACH" & Batch.Key.ToString("yyyyMMdd")), New XElement("transaction_date", Batch.Key.ToString("MM/dd/yyyy")),
                                          New XElement("type", "credit"), New XElement("amount", Batch.Sum(Function(l) l.Amount)), New XElement("status", "A")))
                Next
                Return New XElement(Result, Days.ToString(SaveOptions.DisableFormatting))
            Case "GetReconcileTransactions"
                Dim AchDay As Date = Date.ParseExact(Field(Call1, "ACHDate"), "yyyyMMdd", Globalization.CultureInfo.InvariantCulture)
                Return New XElement(Result, Loaded(Field(Call1, "ANI")).Where(Function(l) l.Posted.Date = AchDay).Select(
                    Function(l) New XElement(Result.Namespace + "DebitReconcile", New XElement(Types + "TransactionID", l.GUID), New XElement(Types + "ReleaseGUID", l.GUID),
                                             New XElement(Types + "Amount", l.Amount), New XElement(Types + "TransDate", l.Posted.ToString("MM/dd/yyyy")))))
            Case Else
                Throw New NotSupportedException(Name & " is not served by the debit card service stand-in.")
        End Select
    End Function

    Private Function NewCard(ByVal Number As String, ByVal IsVirtual As Boolean) As Card
        Dim c As New Card With {.ID = _Cards.Count + 1, .Number = Number.Trim, .IsVirtual = IsVirtual}
        _Cards.Add(c)
        Return c
    End Function

    Private Function VirtualOf(ByVal ResidentGUID As String) As Card
        Return _Cards.FirstOrDefault(Function(x) x.IsVirtual AndAlso String.Equals(x.ResidentGUID, ResidentGUID, StringComparison.OrdinalIgnoreCase))
    End Function

    ''' <summary>The card swiped or entered: its number, or the number on its tracks for an encrypted swipe.</summary>
    Private Function CardOf(ByVal Call1 As XElement) As Card
        Dim Number As String = If(Field(Call1, "IsEncryptedSwipe") = "true", TrackNumber(Call1, "EncryptedTrack1", "EncryptedTrack2"), Field(Call1, "CardNumber").Trim)
        Return _Cards.FirstOrDefault(Function(x) Not x.IsVirtual AndAlso Number <> "" AndAlso x.Number = Number)
    End Function

    ''' <summary>The card number on track 2 (digits before "="), else on track 1 (after "B", before "^").</summary>
    Private Shared Function TrackNumber(ByVal Call1 As XElement, ByVal Track1 As String, ByVal Track2 As String) As String
        For Each t As String In {Track2, Track1}
            Dim Data As String = Text.Encoding.ASCII.GetString(Convert.FromBase64String(Field(Call1, t)))
            Dim m As Text.RegularExpressions.Match = Text.RegularExpressions.Regex.Match(Data, If(t = Track2, "(\d{12,19})=", "B(\d{12,19})\^"))
            If m.Success Then Return m.Groups(1).Value
        Next
        Return ""
    End Function

    Private Shared Function Last4(ByVal Number As String) As String
        Return If(Number.Length > 4, Number.Substring(Number.Length - 4), Number)
    End Function

    Private Shared Sub Hold(ByVal c As Card, ByVal FirstName As String, ByVal LastName As String, ByVal Call1 As XElement)
        c.FirstName = FirstName
        c.LastName = LastName
        c.Address1 = Field(Call1, "Address1")
        c.City = Field(Call1, "City")
        c.State = Field(Call1, "State")
        c.Zip = Field(Call1, "Zip")
    End Sub

    Private Function Post(ByVal c As Card, ByVal Amount As Long, ByVal Call1 As XElement) As Load
        c.Balance += Amount
        Dim l As New Load With {.GUID = Guid.NewGuid.ToString, .Card = c, .Amount = Amount, .Posted = Date.Now, .ANI = Field(Call1, "ANI")}
        _Loads.Add(l)
        Return l
    End Function

    ''' <summary>The loads (not unloads) made under the ANI.</summary>
    Private Function Loaded(ByVal ANI As String) As IEnumerable(Of Load)
        Return _Loads.Where(Function(l) l.Amount > 0 AndAlso l.ANI = ANI)
    End Function

    ''' <summary>A clWSDebitRelease: the card's holder and balance, or a failure with its message.</summary>
    Private Shared Function Release(ByVal Result As XName, ByVal c As Card, ByVal LoadGUID As String, ByVal ErrorMessage As String) As XElement
        Return New XElement(Result, New XElement(Types + "Success", c IsNot Nothing AndAlso ErrorMessage = ""), New XElement(Types + "ErrorMessage", ErrorMessage),
                            New XElement(Types + "GUID", LoadGUID), New XElement(Types + "Status", c IsNot Nothing),
                            New XElement(Types + "CardHolder", If(c Is Nothing, "", c.Holder)), New XElement(Types + "Amount", If(c Is Nothing, 0, c.Balance)))
    End Function

    Private Shared Function PaymentMethod(ByVal Name As String, ByVal c As Card) As XElement
        Return New XElement(Types + Name, New XElement(Types + "Name", c.Holder), New XElement(Types + "MaskedAccount", If(c.IsVirtual, "", "xxxx-xxxx-xxxx-" & Last4(c.Number))),
                            New XElement(Types + "FirstName", c.FirstName), New XElement(Types + "LastName", c.LastName), New XElement(Types + "Address1", c.Address1),
                            New XElement(Types + "City", c.City), New XElement(Types + "State", c.State), New XElement(Types + "ZIP", c.Zip), New XElement(Types + "ID", c.ID))
    End Function

End Class
