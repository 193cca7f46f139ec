Namespace Global.libDebitCards

    ''' <summary>
    ''' The debit card library the program calls: the card libraries and card states it stores in
    ''' its options, and the card calls it makes. Each call hands on to the SecureDebitCards web
    ''' service at DebitCardURL; amounts go to the service as text in cents, as the callers pass
    ''' them.
    ''' </summary>
    Public Module ModGeneral

        ''' <summary>
        ''' The card library chosen in the work-release debit card options. The options screen
        ''' stores the list index, so Caldenex is 0 and Rapid is 1.
        ''' </summary>
        Public Enum DebitLibrary
            Caldenex = 0
            Rapid = 1
            dlDebitStore = 2
            SecureDebit = 3
        End Enum

        ''' <summary>
        ''' The state a card is loaded or stored with. ACTIVE and csActive are one state.
        ''' </summary>
        Public Enum CardStatus
            ACTIVE = 0
            csActive = ACTIVE
            PreLoad = 1
        End Enum

        ''' <summary>
        ''' How the weekly work-release card fee is billed (the daily maintenance bills nothing for
        ''' None and CardBilling, the resident for InmateAccountBilling, the IBF fund for
        ''' IBFBilling).
        ''' </summary>
        Public Enum WRBillingMethod
            None = 0
            CardBilling = 1
            InmateAccountBilling = 2
            IBFBilling = 3
        End Enum

        ''' <summary>
        ''' The service endpoint, set at start from the DebitCardEndpoint option. While it is empty
        ''' the proxy keeps its own default address.
        ''' </summary>
        Public DebitCardURL As String = ""

        ''' <summary>
        ''' The older per-call security token the service operations still carry. It is left
        ''' empty; the token credentials passed with each call authenticate it.
        ''' </summary>
        Private Const SecurityToken As String = ""

        Private Function Service() As SecureDebitCards.DebitCards
            Dim Svc As New SecureDebitCards.DebitCards
            If Not String.IsNullOrEmpty(DebitCardURL) Then Svc.Url = DebitCardURL
            Return Svc
        End Function

        ''' <summary>
        ''' A card call that the service did not confirm throws, with the service's message.
        ''' </summary>
        Private Function Confirmed(ByVal Result As SecureDebitCards.clWSDebitRelease, ByVal Action As String) As SecureDebitCards.clWSDebitRelease
            If Result Is Nothing Then Throw New Exception(Action & " failed: no answer from the debit card service.")
            If Not Result.Success Then Throw New Exception(Action & " failed: " & Result.ErrorMessage)
            Return Result
        End Function

        ''' <summary>
        ''' The service's own library values: Caldenex and Rapid line up with Futura and Transysa
        ''' by number; the DebitStore and SecureDebit cards are kept on the Transysa accounts whose
        ''' ANI, agent and client IDs their calls carry.
        ''' </summary>
        Private Function ServiceLibrary(ByVal Library As DebitLibrary) As SecureDebitCards.DebitLibrary
            If Library = DebitLibrary.Caldenex Then Return SecureDebitCards.DebitLibrary.Futura
            Return SecureDebitCards.DebitLibrary.Transysa
        End Function

        ''' <summary>
        ''' Sends the cardholder's details for a card about to be released. Throws when the
        ''' service refuses them, so the release is rolled back.
        ''' </summary>
        Public Sub ChangeReleaseCardInformation(ByVal Library As DebitLibrary, ByVal CardNumber As String, ByVal LastName As String, ByVal FirstName As String,
                                                ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal State As String,
                                                ByVal Zip As String, ByVal SSN As String, ByVal PhoneNumber As String, ByVal Status As Integer, ByVal DebitCode As String,
                                                ByVal IsEncryptedSwipe As Boolean, ByVal EncryptedTrack1() As Byte, ByVal EncryptedTrack2() As Byte, ByVal KSN() As Byte,
                                                ByVal ClientID As String, ByVal ANI As String, ByVal AgentNumber As String, ByVal CreditCardCode As String,
                                                ByVal Birthdate As Date, ByVal TokenCredentials As SecureDebitCards.AccessTokenAnswerComponents)
            Confirmed(Service.ChangeDebitCardInformation4(Library, DebitCode, CardNumber, LastName, FirstName, Address1, Address2, City, State, Zip, SSN, PhoneNumber,
                                                          Status, SecurityToken, IsEncryptedSwipe, EncryptedTrack1, EncryptedTrack2, KSN, ANI, AgentNumber, ClientID,
                                                          CreditCardCode, Birthdate, TokenCredentials), "Changing the card information")
        End Sub

        ''' <summary>
        ''' Loads Amount (cents) onto a released card and returns the card's GUID. Throws when the
        ''' load is not confirmed.
        ''' </summary>
        Public Function LoadCard(ByVal Library As DebitLibrary, ByVal DebitCode As String, ByVal CardNumber As String, ByVal Amount As Long, ByVal Status As CardStatus,
                                 ByVal IsEncryptedSwipe As Boolean, ByVal EncryptedTrack1() As Byte, ByVal EncryptedTrack2() As Byte, ByVal KSN() As Byte,
                                 ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String, ByVal CreditCardCode As String,
                                 ByVal ResidentID As String, ByVal FirstName As String, ByVal MiddleName As String, ByVal LastName As String, ByVal Suffix As String,
                                 ByVal ResidentGUID As Guid, ByVal TokenCredentials As SecureDebitCards.AccessTokenAnswerComponents) As String
            Return Confirmed(Service.LoadDebitCard5(Library, DebitCode, CardNumber, CStr(Amount), Status, SecurityToken, IsEncryptedSwipe, EncryptedTrack1, EncryptedTrack2, KSN,
                                                    ANI, AgentNumber, ClientID, CreditCardCode, ResidentID, FirstName, MiddleName, LastName, Suffix, ResidentGUID,
                                                    TokenCredentials), "Loading the card").GUID
        End Function

        ''' <summary>
        ''' The last four digits of an encrypted swipe, read by the service.
        ''' </summary>
        Public Function GetLast4DigitCardNumberEncrypted(ByVal DebitCode As String, ByVal IsEncryptedSwipe As Boolean, ByVal EncryptedTrack1() As Byte, ByVal EncryptedTrack2() As Byte,
                                                         ByVal KSN() As Byte, ByVal TokenCredentials As SecureDebitCards.AccessTokenAnswerComponents) As String
            Return Service.GetLast4DigitsEncrypt(DebitCode, SecurityToken, IsEncryptedSwipe, EncryptedTrack1, EncryptedTrack2, KSN, TokenCredentials)
        End Function

        ''' <summary>
        ''' The last four digits of each released card, keyed by card GUID. Cards the service does
        ''' not know are left out.
        ''' </summary>
        Public Function GetLast4DigitCardNumbers(ByVal DebitCode As String, ByVal CardGUIDs As IList, ByVal TokenCredentials As SecureDebitCards.AccessTokenAnswerComponents) As Hashtable
            Dim Loads As New List(Of SecureDebitCards.clWSDebitReleaseLoader)
            For Each CardGUID As Object In CardGUIDs
                Loads.Add(New SecureDebitCards.clWSDebitReleaseLoader With {.GUID = CStr(CardGUID)})
            Next
            Dim Numbers As New Hashtable
            Dim Found() As SecureDebitCards.clWSDebitReleaseLoader = Service.GetLast4DigitCardNumbers(DebitCode, Loads.ToArray, SecurityToken, TokenCredentials)
            If Found IsNot Nothing Then
                For Each Card As SecureDebitCards.clWSDebitReleaseLoader In Found
                    If Card IsNot Nothing AndAlso Not String.IsNullOrEmpty(Card.GUID) Then Numbers(Card.GUID) = Card.CardNumber
                Next
            End If
            Return Numbers
        End Function

        ''' <summary>
        ''' The resident's virtual card balance in cents. Throws when the service reports a
        ''' failure. The site code is not part of this service call.
        ''' </summary>
        Public Function GetvirtualCardBalance(ByVal SiteCode As String, ByVal ResidentGUID As Guid, ByVal ClientID As String, ByVal VirtualANI As String,
                                              ByVal VirtualAgentNumber As String, ByVal TokenCredentials As SecureDebitCards.AccessTokenAnswerComponents) As Integer
            Dim Answer As SecureDebitCards.GetVirtualCardBalanceResponse = Service.GetVirtualCardBalance(SecurityToken, ResidentGUID, VirtualANI, VirtualAgentNumber, ClientID, TokenCredentials)
            If Answer Is Nothing OrElse Answer.Response <> SecureDebitCards.Responses.Success Then Throw New Exception("The virtual card balance could not be read.")
            Return Answer.Balance
        End Function

        ''' <summary>
        ''' The service's ACH days between the two dates, as its XML text, or "ERROR" when the
        ''' service cannot be reached or sends nothing.
        ''' </summary>
        Public Function GetReconcileACHs(ByVal SiteCode As String, ByVal DateFrom As Date, ByVal DateTo As Date, ByVal ANI As String, ByVal AgentNumber As String,
                                         ByVal ClientID As String, ByVal TokenCredentials As SecureDebitCards.AccessTokenAnswerComponents) As String
            Try
                Dim Days As String = Service.GetACHDaysForReconcile(SecurityToken, SiteCode, DateFrom, DateTo, ANI, AgentNumber, ClientID, TokenCredentials)
                If String.IsNullOrEmpty(Days) Then Return "ERROR"
                Return Days
            Catch ex As Exception
                Return "ERROR"
            End Try
        End Function

        ''' <summary>
        ''' The card transactions of one ACH day (yyyyMMdd); none gives an empty array.
        ''' </summary>
        Public Function GetReconcileTransactions(ByVal SiteCode As String, ByVal ACHDate As String, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String,
                                                 ByVal TokenCredentials As SecureDebitCards.AccessTokenAnswerComponents) As SecureDebitCards.DebitReconcile()
            Dim Transactions() As SecureDebitCards.DebitReconcile = Service.GetReconcileTransactions(SecurityToken, SiteCode, ACHDate, ANI, AgentNumber, ClientID, TokenCredentials)
            If Transactions Is Nothing Then Return New SecureDebitCards.DebitReconcile() {}
            Return Transactions
        End Function

        ''' <summary>
        ''' Moves Amount (cents, as text) from one card to another; True when the service did it.
        ''' </summary>
        Public Function CardToCardTransfer(ByVal SiteCode As String, ByVal Amount As String, ByVal FromCardID As String, ByVal ToCardID As String, ByVal ClientID As String,
                                           ByVal TokenCredentials As SecureDebitCards.AccessTokenAnswerComponents) As Boolean
            Return Service.CardToCard(SiteCode, Amount, FromCardID, ToCardID, ClientID, SecurityToken, TokenCredentials)
        End Function

        Public Function GetPhysicalVirtualPairs(ByVal ResidentGUIDs() As Guid, ByVal ClientID As String, ByVal PhysicalANI As String, ByVal PhysicalAgentNumber As String,
                                                ByVal VirtualANI As String, ByVal VirtualAgentNumber As String, ByVal IncludeBalances As Boolean,
                                                ByVal TokenCredentials As SecureDebitCards.AccessTokenAnswerComponents) As SecureDebitCards.PhysicalVirtualPair()
            Return Service.GetPhysicalVirtualPairs(SecurityToken, ResidentGUIDs, ClientID, PhysicalANI, PhysicalAgentNumber, VirtualANI, VirtualAgentNumber, IncludeBalances, TokenCredentials)
        End Function

        ''' <summary>
        ''' Loads a virtual card with no card swiped; returns the service's load ID, empty when
        ''' none was made.
        ''' </summary>
        Public Function LoadVirtualDebitCardless(ByVal Library As DebitLibrary, ByVal CreditCardCode As String, ByVal CardNumber As String, ByVal LoadAmount As String,
                                                 ByVal Status As CardStatus, ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String, ByVal DebitCode As String,
                                                 ByVal TokenCredentials As SecureDebitCards.AccessTokenAnswerComponents) As String
            Dim LoadID As String = Service.LoadVirtualDebitCardless2(Library, CreditCardCode, CardNumber, LoadAmount, Status, SecurityToken, False, Nothing, Nothing, Nothing,
                                                                      ANI, AgentNumber, ClientID, DebitCode, TokenCredentials)
            If LoadID Is Nothing Then Return ""
            Return LoadID
        End Function

        Public Function DebitCreditTrustVirtual(ByVal SiteCode As String, ByVal Amount As Long, ByVal ResidentGUID As Guid, ByVal ClientID As String, ByVal ANI As String,
                                                ByVal AgentNumber As String, ByVal TokenCredentials As SecureDebitCards.AccessTokenAnswerComponents) As SecureDebitCards.DebitCreditLoadVirtualResponse
            Return Service.DebitCreditTrustVirtual(SiteCode, CStr(Amount), ResidentGUID, ClientID, ANI, AgentNumber, SecurityToken, TokenCredentials)
        End Function

        ''' <summary>
        ''' Looks up a swiped card. CardName and CardBalance (cents) are filled from the answer.
        ''' True only for a card the service knows that is not yet released: no holder and no
        ''' balance.
        ''' </summary>
        Public Function AccountInquiry(ByVal Library As DebitLibrary, ByVal CardNumber As String, ByRef CardName As String, ByRef CardBalance As String,
                                       ByVal IsEncryptedSwipe As Boolean, ByVal EncryptedTrack1() As Byte, ByVal EncryptedTrack2() As Byte, ByVal KSN() As Byte,
                                       ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String, ByVal DebitCode As String, ByVal CreditCardCode As String,
                                       ByVal TokenCredentials As SecureDebitCards.AccessTokenAnswerComponents) As Boolean
            Dim Card As SecureDebitCards.clWSDebitRelease = Service.DebitCardInquiry4(Library, CardNumber, SecurityToken, IsEncryptedSwipe, EncryptedTrack1, EncryptedTrack2, KSN,
                                                                                     ANI, AgentNumber, ClientID, DebitCode, CreditCardCode, TokenCredentials)
            If Card Is Nothing OrElse Not Card.Success Then Return False
            CardName = If(Card.CardHolder, "")
            CardBalance = If(String.IsNullOrEmpty(Card.Amount), "0", Card.Amount)
            Return CardName.Trim.Length = 0 AndAlso Val(CardBalance) <= 0
        End Function

        ''' <summary>
        ''' The balance (cents) of a released card found by its GUID. Source names the screen
        ''' asking, for the error message thrown when the service does not answer.
        ''' </summary>
        Public Sub AccountInquiryCardless(ByVal Library As DebitLibrary, ByVal CardGUID As String, ByVal Source As String, ByRef Balance As Long,
                                          ByVal ANI As String, ByVal AgentNumber As String, ByVal ClientID As String, ByVal DebitCode As String, ByVal CreditCardCode As String,
                                          ByVal TokenCredentials As SecureDebitCards.AccessTokenAnswerComponents)
            Dim Card As SecureDebitCards.clWSDebitRelease = Confirmed(Service.CardlessDebitInquiry4(Library, CardGUID, SecurityToken, ANI, AgentNumber, ClientID, DebitCode,
                                                                                                   CreditCardCode, TokenCredentials), Source & ": the card balance inquiry")
            Balance = CLng(Val(Card.Amount))
        End Sub

        ''' <summary>
        ''' Stores a swiped card (encrypted tracks) as the resident's physical card, paired with
        ''' a virtual card on the given accounts. True when the service stored it.
        ''' </summary>
        Public Function SavePhysicalVirtualCard(ByVal Library As DebitLibrary, ByVal SiteCode As String, ByVal ResidentGUID As Guid, ByVal LastName As String, ByVal FirstName As String,
                                                ByVal Address1 As String, ByVal Address2 As String, ByVal City As String, ByVal State As String, ByVal Zip As String,
                                                ByVal SSN As String, ByVal PhoneNumber As String, ByVal Status As CardStatus, ByVal IsEncryptedSwipe As Boolean,
                                                ByVal EncryptedTrack1() As Byte, ByVal EncryptedTrack2() As Byte, ByVal KSN() As Byte, ByVal ClientID As String,
                                                ByVal ANI As String, ByVal AgentNumber As String, ByVal VirtualANI As String, ByVal VirtualAgentNumber As String,
                                                ByVal TokenCredentials As SecureDebitCards.AccessTokenAnswerComponents) As Boolean
            Return Service.SaveSwipedCardEncrypted(ServiceLibrary(Library), SecurityToken, SiteCode, ResidentGUID, SecureDebitCards.PaymentMethodTypes.PropertyCreditCard,
                                                   EncryptedTrack1, EncryptedTrack2, KSN, LastName, FirstName, Address1, Address2, City, State, Zip, SSN, PhoneNumber,
                                                   ANI, VirtualANI, AgentNumber, VirtualAgentNumber, ClientID, TokenCredentials)
        End Function

    End Module

End Namespace
