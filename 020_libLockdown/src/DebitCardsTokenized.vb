' Wraps a tokenized debit-card web service and the local debit-release records around it. Cards
' are activated, loaded, registered, graduated, queried and voided through a client from
' ServiceWrappers, and every call passes the shared ServiceToken and EmailCode pair.
' DoDebitRelease, DoDebitDisburse and ReleaseMoneyToCard split a resident's release balance across
' cards, capping each card at DebitReleaseAmount, and hand the actual release to FinancialEntity.
' When a service call times out, the load and void routines read the card balance back to decide
' whether the operation landed. ProcessRapidACH pulls settlement batches since the saved batch
' date, matches each batch row to an uncleared debit release inside a database transaction, and
' moves the saved date forward only past batches that imported.
Imports System.ServiceModel
Imports System.Xml
Imports System.ServiceModel.Description

Public Class DebitCardsTokenized
    ''' <summary>
    ''' Shared by all callers and instances. The ServiceToken property fills it on first use, and
    ''' the constructor can overwrite it.
    ''' </summary>
    Private Shared _ServiceToken As String
    ''' <summary>
    ''' -1 marks "not yet loaded". Any value of zero or below makes the EmailCode property reload it
    ''' from modMisc.GetCreds.
    ''' </summary>
    Private Shared _EmailCode As Integer = -1

    Private Shared ReadOnly Property ServiceToken As String
        Get
            ' In Visual Basic a Nothing string compares equal to String.Empty, so this loads the
            ' token on first use as well as when it has been blanked. After that the cached value
            ' is reused until the constructor replaces it.
            If _ServiceToken = String.Empty Then _ServiceToken = modMisc.GetCreds.EncryptedAnswer
            Return _ServiceToken
        End Get
    End Property

    Private Shared ReadOnly Property EmailCode As Integer
        Get
            ' Reloads whenever the cached code is zero or negative, so the initial -1 forces a
            ' lookup on first use.
            If _EmailCode <= 0 Then _EmailCode = modMisc.GetCreds.EmailCode
            Return _EmailCode
        End Get
    End Property

    ''' <summary>
    ''' Creating an instance only seeds the shared credentials. Every method is Shared, so this
    ''' replaces the token and code for all later calls in the process, not just calls made through
    ''' this object.
    ''' </summary>
    Public Sub New(Creds As WSTokenManager.Credentials)
        _ServiceToken = Creds.EncryptedAnswer
        _EmailCode = Creds.EmailCode
    End Sub

    Private Shared Sub WriteException(ByVal exceptionMessage As String)
        ' Central error logger for the class. Callers still rethrow after logging, so logging here
        ' swallows nothing.
        EventLogEntry(GetType(DebitCardsTokenized), "Error with tokenized debit card: " & exceptionMessage, EventLogType.Error)
    End Sub

    ''' <summary>
    ''' Activates a card and loads ReleaseAmount onto it in one service call, with name, birth date
    ''' and address filled in by GetResidentRequestInfo. A service failure is logged and rethrown. A
    ''' timeout is not rethrown; it is resolved by reading the balance back, and only a mismatch or
    ''' a failed balance read is reported, through Errors, as DebitCardLoadException. Callers must
    ''' therefore check Errors as well as catch exceptions.
    ''' </summary>
    Public Shared Sub ActivateAndLoadCard(ByVal TransactionID As Integer, ByVal ProxyCardName As String, ByVal ReleaseToResident As libLockdown.FinancialEntity, ByVal ReleaseToContact As libLockdown.Contact, ByVal ReleaseAmount As Integer, Optional ByRef Errors As String = "")
        Try
            Dim Svc = ServiceWrappers.GetDebitCardsTokenized

            ' The service takes the amount as plain decimal text: the modMisc.MoneyFormat output
            ' with its leading dollar sign and thousands commas removed, so text like "$1,234.56"
            ' would be sent as "1234.56".
            Dim Request As New TokenizedDebitCardsService.ITokenizedDebitCardsLoadRequest _
            With {.LockdownTransactionID = TransactionID, _
                .Amount = modMisc.MoneyFormat(ReleaseAmount).TrimStart("$"c).Replace(",", ""), _
                .ProxyCardName = ProxyCardName, _
                .BookingNumber = ReleaseToResident.BookingID, _
                .ResidentGUID = ReleaseToResident.GUIDRef.ToString()}

            'PRIMARY 
            'CONTACT
            GetResidentRequestInfo(Request, ReleaseToResident, ReleaseToContact)

            ' A TimeoutException from this call goes to the timeout handler below. An unsuccessful
            ' response instead throws inside the Try and lands in the general Catch, which logs
            ' and rethrows.
            Dim res As TokenizedDebitCardsService.ITokenizedDebitCardsActivateAndLoadResponse = Svc.ActivateAndLoad(ServiceToken, EmailCode, Request)

            If Not res.Success Then
                'CHECK IF CARD WAS LOADED
                'Sometimes the timeout expires, but the horserace actually completes within 3 seconds after that
                Throw New Exception("ERROR: could not activate And load card:  " & res.ErrorMessage)
            End If
        Catch exTimeout As TimeoutException
            Try
                ' The balance is compared, as a whole number of cents, with ReleaseAmount alone,
                ' so this check expects the card to have held nothing before the load. A card that
                ' now reads "20.00" gives 2000, which matches a ReleaseAmount of 2000.
                Dim Bal As Long = GetCardBalanceLong(ProxyCardName)
                If Bal <> ReleaseAmount Then
                    Errors = "DebitCardLoadException"
                End If
            Catch ex As Exception
                ' If even the balance read fails, the outcome of the load is unknown, so the same
                ' error marker is set instead of throwing.
                Errors = "DebitCardLoadException"
            End Try
        Catch ex As Exception
            WriteException(ex.Message)
            Throw
        End Try
    End Sub

    Public Shared Function GetAccountInquiryResultString_Tokenized(ByVal CardProxy As String) As String
        ' Builds a two-line summary: the cardholder text from GetCardholderNameFromDatabase, which
        ' may be an explanatory message rather than a name, then the balance.
        Dim AccountInquiryResultString As String = "Card Holder:  "

        Try
            AccountInquiryResultString &= GetCardholderNameFromDatabase(CardProxy)
            AccountInquiryResultString &= "" & vbCrLf & "Balance: "

            ' GetCardBalance already returns two-decimal text without a currency sign, so only "$"
            ' is prefixed.
            AccountInquiryResultString &= "$" & GetCardBalance(CardProxy)
        Catch ex As Exception
            Throw
        End Try

        Return AccountInquiryResultString
    End Function

    Public Shared Function GetCardBalanceLong(ByVal CardProxy As String) As Long
        Dim LongResult As Long
        ' Converts the service's dollar text to cents by deleting the decimal point. This relies
        ' on GetCardBalance padding to at least two decimals: "12.5" becomes "12.50" and then
        ' 1250.
        Dim StringResult As String = GetCardBalance(CardProxy)

        StringResult = StringResult.Replace(".", "")

        ' Text that TryParse cannot read leaves LongResult at 0, so an unparsable balance reads as
        ' an empty card.
        Long.TryParse(StringResult, LongResult)
        Return LongResult
    End Function

    Public Shared Function GetCardBalance(ByVal CardProxy As String) As String
        ' Default result. Every path below either overwrites it or throws.
        GetCardBalance = "0.00"
        Try
            ' Demo mode never contacts the service and always reports 1.23, which
            ' GetCardBalanceLong turns into 123.
            If GlobalSettings.UserOptions.DebitDemoMode Then
                'Cards are not actually loaded when in demo mode.
                Return "1.23"
            End If

            Dim Svc = ServiceWrappers.GetDebitCardsTokenized

            Dim Request As New TokenizedDebitCardsService.ITokenizedDebitCardsAccountInquiryRequest With {.ProxyCardName = CardProxy}
            Dim res As TokenizedDebitCardsService.ITokenizedDebitCardsAccountInquiryResponse = Svc.AccountInquiry(ServiceToken, EmailCode, Request)

            If res.Success Then
                GetCardBalance = res.AmountString

                ' Normalizes AmountString to at least two decimals. For "12.5" the point is at
                ' index 2 and the length is 4, so the first test (2 <= 1) fails and the second (2
                ' = 2) appends one zero. "12." gets two zeros, "12" has no point and gets ".00",
                ' and three or more decimals pass through unchanged.
                If GetCardBalance.Contains(".") Then
                    Dim IndexOfDecimal As Integer = GetCardBalance.IndexOf(".")
                    If IndexOfDecimal <= (GetCardBalance.Length - 1) - 2 Then
                        'no change, two or more decimal places
                    ElseIf IndexOfDecimal = (GetCardBalance.Length - 1) - 1 Then
                        'add 0, if one decimal place
                        GetCardBalance &= "0"
                    Else
                        'add 00, if zero decimal places
                        GetCardBalance &= "00"
                    End If
                Else 'no decimal point
                    GetCardBalance &= ".00"
                End If
            Else
                ' An unsuccessful response is logged here and thrown. The Catch below then logs it
                ' once more before it reaches the caller.
                Dim ErrorString = "Account inquiry failed for tokenized service: " & res.ErrorMessage
                WriteException(ErrorString)
                Throw New Exception(ErrorString)
            End If
        Catch ex As Exception
            WriteException(ex.Message)
            Throw
        End Try
    End Function

    ''' <summary>
    ''' This function should only be used in ClearDebitCards, it allows multiple threads to execute at the same time
    ''' </summary>
    Public Shared Function GetCardBalanceLongThreadSafe(ByVal CardProxy As String, ByVal Endpoint As String) As Long
        ' Same cents conversion as GetCardBalanceLong, but built on GetCardBalanceThreadSafe, so
        ' the query goes to the given Endpoint.
        Dim LongResult As Long
        Dim StringResult As String = GetCardBalanceThreadSafe(CardProxy, Endpoint)

        StringResult = StringResult.Replace(".", "")

        Long.TryParse(StringResult, LongResult)
        Return LongResult
    End Function

    ''' <summary>
    ''' This function should only be used in ClearDebitCards, it allows multiple threads to execute at the same time
    ''' </summary>
    Public Shared Function GetCardBalanceThreadSafe(ByVal CardProxy As String, ByVal Endpoint As String) As String
        ' Mirrors GetCardBalance except that the client is built for the caller's Endpoint and
        ' there is no demo-mode shortcut, so the AccountInquiry call is always made. The shared
        ' ServiceToken and EmailCode are still used.
        GetCardBalanceThreadSafe = "0.00"
        Try
            ' Each call gets its own client for the supplied endpoint instead of the default one.
            Dim Svc = ServiceWrappers.GetDebitCardsTokenized(Endpoint)

            Dim Request As New TokenizedDebitCardsService.ITokenizedDebitCardsAccountInquiryRequest With {.ProxyCardName = CardProxy}
            Dim res As TokenizedDebitCardsService.ITokenizedDebitCardsAccountInquiryResponse = Svc.AccountInquiry(ServiceToken, EmailCode, Request)

            If res.Success Then
                GetCardBalanceThreadSafe = res.AmountString

                ' Same padding rule as GetCardBalance: "7.5" becomes "7.50" and "7" becomes
                ' "7.00".
                If GetCardBalanceThreadSafe.Contains(".") Then
                    Dim IndexOfDecimal As Integer = GetCardBalanceThreadSafe.IndexOf(".")
                    If IndexOfDecimal <= (GetCardBalanceThreadSafe.Length - 1) - 2 Then
                        'no change, two or more decimal places
                    ElseIf IndexOfDecimal = (GetCardBalanceThreadSafe.Length - 1) - 1 Then
                        'add 0, if one decimal place
                        GetCardBalanceThreadSafe &= "0"
                    Else
                        'add 00, if zero decimal places
                        GetCardBalanceThreadSafe &= "00"
                    End If
                Else 'no decimal point
                    GetCardBalanceThreadSafe &= ".00"
                End If
            Else
                Dim ErrorString = "Account inquiry failed for tokenized service: " & res.ErrorMessage
                WriteException(ErrorString)
                Throw New Exception(ErrorString)
            End If
        Catch ex As Exception
            WriteException(ex.Message)
            Throw
        End Try
    End Function

    'Lockdown should check if the state of a debit card is 0. If it's not, it has funds which should be added to a busted card report.
    Public Shared Function CardCanBeLoaded(ByVal CardProxy As String, Optional ByRef Name As String = "") As Boolean
        ' A card is loadable only when its balance is exactly zero. A positive or negative balance
        ' returns False and, through the ByRef Name, reports who the card was released to.
        CardCanBeLoaded = False

        Try
            ' Failed balance reads are logged and rethrown, so the caller never receives a False
            ' that really means "unknown".
            Dim Balance As Long = GetCardBalanceLong(CardProxy)
            CardCanBeLoaded = Balance = 0

        Catch ex As Exception
            Dim ExceptionMessage = "Error checking if the card can be loaded: " & ex.Message
            WriteException("Error checking if the card can be loaded: " & ex.Message)
            Throw
        End Try

        If Not (CardCanBeLoaded) Then
            Try
                ' The name lookup is best effort: a failure is logged, Name is left blank, and the
                ' result stays False.
                Name = GetCardholderNameFromDatabase(CardProxy)

            Catch ex As Exception
                EventLogEntry(GetType(DebitCardsTokenized), "DebitCardsTokenized: an error occured when getting the name for a card that cannot be loaded: " & ex.Message, EventLogType.Error)
                Name = ""
            End Try
        End If
    End Function

    ''' <summary>
    ''' Reports who holds a card from local release records rather than from the service. The
    ''' branches below return readable text, either starting with "ERROR:" or as a plain
    ''' explanation, instead of throwing, so callers can display the result directly.
    ''' </summary>
    Public Shared Function GetCardholderNameFromDatabase(ByVal CardProxy As String) As String

        GetCardholderNameFromDatabase = ""

        Dim DRL As New DebitReleaseList
        Dim DR As DebitRelease
        ' Collects the releases that have already been loaded onto this proxy name.
        DRL.DBFind(True, DebitReleaseList.DBFindEnum.ByProxyNameLoaded, CardProxy)

        Dim bFoundWorkRelease As Boolean = False
        For Each DRItem As DebitRelease In DRL
            ' True if any matching release is a work-release transfer. That lets several matching
            ' releases still resolve to a single holder below.
            bFoundWorkRelease = bFoundWorkRelease OrElse DRItem.ReleaseType = DebitRelease.ReleaseTypes.WorkReleaseTransfer
        Next
        If DRL.Count = 1 OrElse bFoundWorkRelease Then
            ' Takes the first release returned, which is not necessarily the work-release transfer
            ' that allowed multiple matches.
            DR = DRL.Item(0)

            Dim lID As Integer

            Dim FirstName As String = ""
            Dim MiddleInitial As String = ""
            Dim LastName As String = ""
            Dim bSearchForResident As Boolean = False

            ' A release to a non-primary contact reports that contact's name. A primary contact,
            ' or no contact ID at all, falls through to the resident's own name.
            If DR.ReleaseToContactID > 0 Then
                lID = CInt(Fix(DR.ReleaseToContactID))
                Dim CL As New ContactList
                CL.DBFind(ContactList.DBFindEnum.ByID, lID)
                If CL.Count = 1 Then
                    Dim C As Contact = CL.Item(0)
                    If C.Type <> Contact.ContactType.Primary Then
                        ' True here means a contact name was taken, so the entity lookup below is
                        ' skipped.
                        bSearchForResident = True
                        FirstName = C.FirstName
                        MiddleInitial = C.MiddleInitial
                        LastName = C.LastName
                    End If
                ElseIf CL.Count > 1 Then
                    ' Duplicate or missing contact records produce message text rather than an
                    ' exception.
                    Return "ERROR: Multiple contacts share the contact's ID"
                Else
                    Return "ERROR: The contact this was released to does not exist"
                End If
            End If

            If bSearchForResident = False Then
                lID = CInt(Fix(DR.EntityID))
                Dim FEL As New FinancialEntityList
                FEL.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, lID)
                ' The entity record follows the same rule: exactly one match is used, and zero or
                ' several return a message.
                If FEL.Count = 1 Then
                    Dim FE As FinancialEntity = FEL.Item(0)
                    FirstName = FE.FirstName
                    MiddleInitial = FE.MiddleInitial
                    LastName = FE.LastName
                ElseIf FEL.Count > 1 Then
                    Return "ERROR: Multiple entities share this entity ID"
                Else
                    Return "ERROR: The entity this was released to does not exist"
                End If
            End If

            ' Collapses the double space left by an empty middle initial: first "A", middle "" and
            ' last "B" format as "A  B" and become "A B".
            GetCardholderNameFromDatabase = String.Format("{0} {1} {2}", FirstName, MiddleInitial, LastName).Replace("  ", " ")
        ElseIf DRL.Count = 0 Then
            GetCardholderNameFromDatabase = "This card has not been released or it was released with a card swiper."
        Else
            GetCardholderNameFromDatabase = "This card has been released to multiple people."
        End If


    End Function


    'For Release to resident, it should not write a cash transaction, it should simply do the
    'release. This should put the debit release in the import list.
    Public Shared Sub DoDebitRelease(ByVal CardNumbers As List(Of String), ByVal Resident As libLockdown.FinancialEntity, ByVal PrimaryContact As Contact, _
                                     ByRef ReleaseTransactionID As Long, ByVal PendingCreditLoan As Boolean, _
                                     ByVal RefundAutoPayments As Boolean, ByRef CardString As String, _
                                     Optional ByVal ReleaseType As FinancialEntity.ResidentReleaseType = FinancialEntity.ResidentReleaseType.DebitDisburse)
        ' Loaded on the first card that needs it, once the release transaction exists, and reused
        ' for every later card.
        Dim Trans As Transaction

        ' PrimaryContact is ByVal, so this lookup affects only this call. The first primary
        ' contact found for the resident supplies the address and phone sent with the release.
        If PrimaryContact Is Nothing Then
            Dim CL As New ContactList
            CL.DBFind(ContactList.DBFindEnum.ByEntityIDAndType, Resident.EntityID, Contact.ContactType.Primary)
            If CL.Count > 0 Then
                PrimaryContact = CL.Item(0)
            End If
        End If

        For Each Card As String In CardNumbers
            Dim UseAmount As Long
            ' Each card gets the resident's release balance capped at DebitReleaseAmount; a
            ' balance of 25000 with a cap of 20000 loads 20000. The balance is queried again for
            ' every card, after earlier cards have been released.
            UseAmount = Resident.GetReleaseBalance(GlobalSettings.CashDrawer.BankAccountID, 0, False)
            If Resident.GetReleaseBalance(GlobalSettings.CashDrawer.BankAccountID, 0, False) > GlobalSettings.UserOptions.DebitReleaseAmount Then
                UseAmount = GlobalSettings.UserOptions.DebitReleaseAmount

            End If
            ' Assigned, not appended, so after the loop CardString describes only the last card.
            CardString = "Card loaded with " & modMisc.MoneyFormat(UseAmount)
            'write a cash transaction for the first release
            If ReleaseTransactionID = 0 Then
                ' With no release transaction yet (ReleaseTransactionID = 0), the first card goes
                ' through ReleaseResidentOrig, whose returned transaction ID is written back to
                ' the caller. Every later card, or every card if the caller passed an existing ID,
                ' is attached to that transaction through ReleaseMoneyToCard.
                If Not PrimaryContact Is Nothing Then
                    ReleaseTransactionID = Resident.ReleaseResidentOrig(ReleaseType, "", "", 0, 0, False, 0, 0, _
                                    PendingCreditLoan, Now, Now, "", 0, 0, Nothing, 0, 0, Nothing, 0, 0, "", "", False, _
                                    PrimaryContact.HomeStreet, PrimaryContact.HomeCity, PrimaryContact.HomeState, PrimaryContact.HomeZIP, "", "", _
                                    Resident.SocialSecurityID, "", "", PrimaryContact.HomePhoneScrubbed, Card, RefundAutoPayments, False, False, False, _
                                    Nothing, Nothing, String.Empty, False)
                Else
                    'If a contact is not provided, then get information from resident
                    'for the H2H dataRow
                    ReleaseTransactionID = Resident.ReleaseResidentOrig(ReleaseType, "", "", 0, 0, False, 0, 0, _
                                    PendingCreditLoan, Now, Now, "", 0, 0, Nothing, 0, 0, Nothing, 0, 0, "", "", False, _
                                    "", "", "", "", "", "", _
                                    Resident.SocialSecurityID, "", "", "", Card, RefundAutoPayments, False, False, False, _
                                    Nothing, Nothing, False)
                End If
            Else
                ' The release transaction row is looked up by ID only once and then shared by the
                ' remaining cards.
                If Trans Is Nothing Then
                    Dim TList As New TransactionList

                    TList.DBFind(True, TransactionList.DBFindEnum.TransactionByID, ReleaseTransactionID)
                    Trans = TList.Item(0)
                End If
                ' The per-card transaction number returned by ReleaseMoneyToCard is not kept here.
                ReleaseMoneyToCard(Trans, UseAmount, Card, Resident, PrimaryContact, "Debit card release")
            End If
        Next

    End Sub

    ''' <summary>
    ''' Same flow as DoDebitRelease with only the release type of the first release transaction
    ''' changed. Later cards still go through ReleaseMoneyToCard, which always uses DebitDisburse.
    ''' </summary>
    Public Shared Sub DoDirectDepositCardDebitRelease(ByVal CardNumbers As List(Of String), ByVal Resident As libLockdown.FinancialEntity, ByVal PrimaryContact As Contact, _
                                     ByRef ReleaseTransactionID As Long, ByVal PendingCreditLoan As Boolean, _
                                     ByVal RefundAutoPayments As Boolean, ByRef CardString As String)
        'Release Type is set to DirectDepositDebitDisburse to ensure certain release info is captured for H2H Transfers
        DoDebitRelease(CardNumbers, Resident, PrimaryContact, ReleaseTransactionID, PendingCreditLoan, RefundAutoPayments, CardString, FinancialEntity.ResidentReleaseType.DirectDepositDebitDisburse)
    End Sub

    ''' <param name="Amount">Amount, in pennies</param>
    Public Shared Function ReleaseMoneyToCard(ByVal ReleaseTransaction As Transaction, ByVal Amount As Long, ByVal CardProxy As String, _
                                                ByVal Resident As FinancialEntity, ByVal Contact As Contact, _
                                                ByVal Comment As String) As Long
        ' The address fields stay Nothing when no contact is given, and Address2 is always blank.
        Dim Address1 As String
        Dim Address2 As String
        Dim City As String
        Dim State As String
        Dim ZIP As String
        If Not Contact Is Nothing Then
            Address1 = Contact.HomeStreet
            City = Contact.HomeCity
            State = Contact.HomeState
            ZIP = Contact.HomeZIP
        End If
        Address2 = ""

        Dim SSN As String = Resident.SocialSecurityID
        Dim AccountNumber As String
        Dim ReleaseTransNum As Long

        ' The release itself is delegated to FinancialEntity.ReleaseDebitCard with the configured
        ' card library, always as a DebitDisburse release. ReleaseTransNum starts at 0, and
        ' whatever it holds after that call is returned as the transaction number.
        Resident.ReleaseDebitCard(ReleaseTransaction, GlobalSettings.UserOptions.DebitCardLibrary, CardProxy, _
                                                        Address1, Address2, City, State, ZIP, SSN, AccountNumber, Amount, Comment, 0, False, False, Nothing, Nothing, Nothing, _
                                                        ReleaseTransNum, Contact, FinancialEntity.ResidentReleaseType.DebitDisburse)

        Return ReleaseTransNum

    End Function

    ''' <summary>
    ''' Splits ReleaseBalance across the cards in order, capping each at DebitReleaseAmount. With
    ''' 50000 and a cap of 20000, three cards get 20000, 20000 and 10000, and a fourth gets the "not
    ''' released" message. DisburseTransactions must be a list supplied by the caller, and each load
    ''' appends its transaction number to it.
    ''' </summary>
    Public Shared Sub DoDebitDisburse(ByVal CardNumbers As List(Of String), ByVal ReleaseBalance As Long, ByVal Resident As FinancialEntity, ByVal Contact As Contact, _
                                      ByRef CardString As String, ByRef DisburseTransactions As List(Of Long))

        For Each Card As String In CardNumbers
            If ReleaseBalance > 0 Then
                Dim DisburseAmount As Long
                If ReleaseBalance > GlobalSettings.UserOptions.DebitReleaseAmount Then
                    DisburseAmount = GlobalSettings.UserOptions.DebitReleaseAmount
                Else
                    DisburseAmount = ReleaseBalance
                End If
                ' ReleaseBalance is ByVal, so the running remainder is local and the caller's
                ' value is not reduced.
                ReleaseBalance -= DisburseAmount
                Dim TransactionID As Long = ReleaseMoneyToCard(Nothing, DisburseAmount, Card, Resident, Contact, "Debit card disburse")
                DisburseTransactions.Add(TransactionID)
                ' Appended without a separator, so the messages for several cards run together in
                ' CardString.
                CardString &= "Card loaded with " & modMisc.MoneyFormat(DisburseAmount)
            Else
                CardString &= "Card not released because release balance is 0"
                ' Stops at the first card that finds no balance left. Cards after it get no
                ' message.
                Return 'Exit if release balance is 0
            End If
        Next

    End Sub

    ''' <summary>
    ''' Returns true if information is required for the release
    ''' </summary>
    ''' <param name="Resident">Resident to release debit card to</param>
    ''' <returns>Returns true if information is required for the release</returns>
    Public Shared Function InformationIsNeeded(ByVal Resident As FinancialEntity, ByVal Contact As Contact) As Boolean
        ' Defaults to True, so any card library value other than 0 or 1 always asks for
        ' information.
        InformationIsNeeded = True
        Select Case GlobalSettings.UserOptions.DebitCardLibrary
            ' Library 0 only needs a birth date later than the code's empty-date value, on either
            ' the resident or the contact.
            Case 0 'CaldenexUSA
                'Release information is set on the resident
                If Resident.Birthday > #1/1/1900# Then
                    InformationIsNeeded = False
                ElseIf Not Contact Is Nothing Then
                    If Contact.Birthday > #1/1/1900# Then
                        InformationIsNeeded = False
                    End If
                End If
            ' Library 1 needs a contact with a non-empty state, a non-empty ZIP and such a birth
            ' date. If any of these is missing, or there is no contact, the result stays True.
            Case 1 'UWC
                'Release information set on the contact
                If Not Contact Is Nothing Then
                    If Not (Contact.HomeState <> "" AndAlso Contact.HomeZIP <> "") OrElse Not (Contact.Birthday > #1/1/1900#) Then
                        'state, ZIP or birthday is missing
                        InformationIsNeeded = True
                    Else
                        'state, ZIP and birthday are all set
                        InformationIsNeeded = False
                    End If
                Else
                    'if contact is nothing, then we need the information!
                    InformationIsNeeded = True
                End If
        End Select
    End Function

    ''' <summary>
    ''' Takes a loaded amount back off a card for a void, sending AmountLong as a number rather than
    ''' text. A timeout is resolved by reading the balance. Zero or less means the unload took
    ''' effect, and the timeout is swallowed. A positive balance rethrows the timeout, which is
    ''' logged and passed on.
    ''' </summary>
    Public Shared Sub UnloadAndVoidCard(ByVal CardProxy As String, ByVal Amount As Long, ByVal TransactionID As Long, ByVal ResidentGuid As String)
        Try
            Dim Svc = ServiceWrappers.GetDebitCardsTokenized

            Dim Request As New TokenizedDebitCardsService.ITokenizedDebitCardsVoidRequest _
            With {.ProxyCardName = CardProxy, _
                  .AmountLong = Amount, _
                  .ResidentGUID = ResidentGuid, _
                  .LockdownTransactionID = TransactionID}

            Dim res As TokenizedDebitCardsService.ITokenizedDebitCardsVoidResponse = Svc.UnloadForVoid(ServiceToken, EmailCode, Request)

            If Not res.Success Then
                'CHECK IF CARD WAS LOADED
                'Sometimes the timeout expires, but the horserace actually completes within 3 seconds after that
                Throw New Exception(res.ErrorMessage)
            End If
        Catch exTimeout As TimeoutException
            Try
                If GetCardBalanceLong(CardProxy) > 0 Then
                    ' Rethrows the caught TimeoutException. The inner Catch logs it and throws it
                    ' on to the caller.
                    Throw
                End If
            Catch ex As Exception
                WriteException(ex.Message)
                Throw
            End Try
        Catch ex As Exception
            WriteException(ex.Message)
            Throw
        End Try
    End Sub


    ''' <summary>
    ''' Always returns an empty string. Failures surface as exceptions after they are logged.
    ''' </summary>
    Public Shared Function ProcessRapidACH() As String
        ProcessRapidACH = ""

        Try

            'UPDATE RAPID STATUSES

            Dim svc = ServiceWrappers.GetDebitCardsTokenized

            Dim Request As New TokenizedDebitCardsService.ITokenizedDebitCardsGetBatchesRequest
            ' Batches are requested from the saved batch date onward, sent as month/day/year text.
            Request.SinceDate = GlobalSettings.UserOptions.LastRapidACHBatchDate.ToString("MM/dd/yyyy")
            Dim Response As TokenizedDebitCardsService.ITokenizedDebitCardsGetBatchesResponse = svc.GetBatches(ServiceToken, EmailCode, Request)

            If Not IsNothing(Response) AndAlso Response.Success Then

                ' MinDate tracks the earliest failed batch, and its initial value means no
                ' failure. MaxDate tracks the latest imported batch, starting from the saved date
                ' so it never moves backwards.
                Dim MinDate As DateTime = #1/1/1900#
                Dim MaxDate As DateTime = GlobalSettings.UserOptions.LastRapidACHBatchDate

                For Each Batch As TokenizedDebitCardsService.ITokenizedDebitCardsBatch In Response.Batches
                    If Not Batch.Transactions Is Nothing Then
                        ' Batches with no transactions list are skipped and affect neither date.
                        If ProcessRapidBatch(Batch) = False Then
                            If MinDate = #1/1/1900# Then
                                MinDate = Batch.BatchDate
                            Else
                                MinDate = IIf(MinDate < Batch.BatchDate, MinDate, Batch.BatchDate)
                            End If
                        Else
                            MaxDate = IIf(MaxDate > Batch.BatchDate, MaxDate, Batch.BatchDate)
                        End If
                    End If
                Next

                ' If batches on days 1 and 3 import and day 2 fails, MinDate is day 2, so the
                ' saved date becomes day 2 even though day 3 succeeded, and the next run asks
                ' again from day 2. With no failures the saved date advances to day 3.
                If MinDate = #1/1/1900# Then
                    'SUCCESS!
                    GlobalSettings.UserOptions.LastRapidACHBatchDate() = MaxDate
                Else
                    '(at least) 1 batch failed
                    GlobalSettings.UserOptions.LastRapidACHBatchDate() = MinDate
                End If
            Else
                If IsNothing(Response) Then
                    Throw New Exception("An exception occurred when retrieving debit card batches: No response received")
                Else
                    Throw New Exception(String.Format("An exception occurred when retrieving debit card batches: {0}", Response.ErrorMessage))
                End If
            End If

            ' Recorded only after the saved batch date is updated. An exception anywhere above
            ' skips both updates.
            GlobalSettings.UserOptions.LastRapidACHImport() = DateUtcNow()

        Catch ex As Exception
            WriteException(ex.Message)
            ' An exception from any batch ends the whole run, so later batches are not processed
            ' and the saved dates keep their old values.
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Imports one batch inside a database transaction. Each row is matched to an uncleared debit
    ''' release, matches are gathered into load and credit lists, and one ACH transaction is created
    ''' from them before committing. When EnforceFullBatchImport rejects a mismatch, this rolls back
    ''' and returns False. Without it, mismatched rows are logged and left out. Any exception rolls
    ''' back and propagates.
    ''' </summary>
    Private Shared Function ProcessRapidBatch(ByVal Batch As TokenizedDebitCardsService.ITokenizedDebitCardsBatch) As Boolean

        ProcessRapidBatch = True

        Try
            EventLogEntry(GetType(DebitCardsTokenized), String.Format("Processing Rapid batch ID {0}", Batch.BatchID), EventLogType.Information)

            ' Everything up to CommitTransaction or RollbackTransaction below is one database
            ' transaction, so a rejected batch leaves no partial ACH records.
            GlobalSettings.Database.JoinTransaction()

            Dim DRList As New DebitReleaseList
            Dim DRListCredits As New DebitReleaseList
            Dim TransList As New TransactionList
            Dim DRUnclearedList As New DebitReleaseList
            ' Holds keys of the form "<isLoad>:<TransactionID>" for releases already matched in
            ' this batch, so several rows for the same card are matched to different releases.
            Dim MatchedReleases As New List(Of String)

            Dim Trans As Transaction
            Dim DR As DebitRelease

            'Loop through the Rapid trans batch
            For Each Transaction As TokenizedDebitCardsService.ITokenizedDebitCardsBatchTransaction In Batch.Transactions

                'If debit release then check for approval, else, assume credits are not needing approval
                If Transaction.Amount > 0 Then
                    ' Positive rows are loads and are matched against uncleared releases for the
                    ' card. Zero or negative rows use the voidable lookup instead.
                    DRUnclearedList.DBFind(True, DebitReleaseList.DBFindEnum.UnclearedByCardProxy, Transaction.CardProxyNumber.Trim)
                Else
                    'void transactions are listed as cleared, check that a release was cleared, but see if it was voided
                    DRUnclearedList.DBFind(True, DebitReleaseList.DBFindEnum.UnclearedByCardProxy_Voidable, Transaction.CardProxyNumber.Trim)
                End If

                If DRUnclearedList.Count > 0 Then
                    ' The first release for the card proxy not already matched to an earlier row
                    ' of this batch is checked against this batch row.
                    DR = DRUnclearedList.Item(0)
                    ' If every candidate is already in MatchedReleases, DR stays on the first one.
                    For Each DRItem As DebitRelease In DRUnclearedList
                        ' The key records whether the row is a load, so a release matched once as
                        ' a load can still be matched by a credit row.
                        If Not MatchedReleases.Contains(CStr(Transaction.Amount > 0) & ":" & CStr(DRItem.TransactionID)) Then
                            DR = DRItem
                            Exit For
                        End If
                    Next

                    TransList.DBFind(True, TransactionList.DBFindEnum.TransactionByID, DR.TransactionID)
                    If TransList.Count > 0 Then

                        Trans = TransList.Item(0)

                        'Check the transactions
                        If Trans.WriteAmount = Transaction.Amount OrElse (Trans.IsVoided AndAlso Trans.WriteAmount = -1 * Transaction.Amount) Then
                            ' A row matches when its amount equals the release transaction's
                            ' WriteAmount, or, for a voided transaction, the negative of it (a
                            ' voided 2000 matches a -2000 row). The proxy names must also agree
                            ' after DebitRelease.ProxyNameParsed.
                            If DebitRelease.ProxyNameParsed(DR.ProxyName) = DebitRelease.ProxyNameParsed(Transaction.CardProxyNumber) Then
                                MatchedReleases.Add(CStr(Transaction.Amount > 0) & ":" & CStr(DR.TransactionID))
                                If Transaction.Amount > 0 Then
                                    ' Loads and credits are kept apart for
                                    ' CreateDebitCardACHTransaction.
                                    DRList.AddRow(DR.DataRow)
                                Else
                                    DRListCredits.AddRow(DR.DataRow)
                                End If
                            Else
                                'Amounts match but not proxy names
                                WriteException(String.Format("Lockdown TransactionID {0} did not match with the batch transaction from Rapid with amount {1}", Trans.TransactionID, Transaction.Amount))
                                ' Without EnforceFullBatchImport a mismatched row is only logged,
                                ' and the rest of the batch still imports.
                                If GlobalSettings.UserOptions.EnforceFullBatchImport Then
                                    GlobalSettings.Database.RollbackTransaction()
                                    Return False
                                End If

                            End If
                        Else
                            'error - amounts do not match
                            WriteException(String.Format("Lockdown TransactionID {0} did not match with the batch transaction from Rapid with amount {1}", Trans.TransactionID, Transaction.Amount))
                            If GlobalSettings.UserOptions.EnforceFullBatchImport Then
                                GlobalSettings.Database.RollbackTransaction()
                                Return False
                            End If
                        End If

                    Else
                        'error - couldn't find transaction
                        WriteException("Could not find transaction TransactionID " & DR.TransactionID & " in ACH batch ID " & Batch.BatchID)
                        If GlobalSettings.UserOptions.EnforceFullBatchImport Then
                            GlobalSettings.Database.RollbackTransaction()
                            Return False
                        End If
                    End If

                Else
                    WriteException("Could not find uncleared debit release with proxy name " & Transaction.CardProxyNumber)
                    If GlobalSettings.UserOptions.EnforceFullBatchImport Then
                        ' Under enforcement, a row with no uncleared release is tolerated only if
                        ' the card has some loaded release at all. A card that was never loaded
                        ' locally rejects the batch.
                        DRUnclearedList.DBFind(True, DebitReleaseList.DBFindEnum.ByProxyNameLoaded, Transaction.CardProxyNumber.Trim)
                        If DRUnclearedList.Count < 1 Then
                            'First ACH import we did not have information about cards 
                            'loaded between the release and the time we deployed the feature.
                            GlobalSettings.Database.RollbackTransaction()
                            Return False
                        End If
                    End If
                End If
            Next

            'Create the debit cardACH transaction
            If DRList.Count > 0 OrElse DRListCredits.Count > 0 Then
                Dim TL As New TransactionList
                ' One ACH transaction records the whole batch, tagged with its ID and date. If no
                ' row matched, nothing is created here, but the transaction is still committed.
                TL.CreateDebitCardACHTransaction(DRList, DRListCredits, Batch.BatchID, Batch.BatchDate, "", Nothing, Nothing)
            End If

            ' Reached with ProcessRapidBatch still True, which tells ProcessRapidACH that this
            ' batch date may advance the saved date.
            GlobalSettings.Database.CommitTransaction()
        Catch ex As Exception
            ' Any exception, including one from logging or from creating the ACH transaction,
            ' undoes the batch before propagating.
            GlobalSettings.Database.RollbackTransaction()
            Throw
        End Try

    End Function

    ''' <returns>True if the card was loaded</returns>
    ''' <param name="Amount">Amount, in pennies</param>
    ''' <param name="StartingBalance">Starting balance, in pennies</param>
    Public Shared Function LoadCard(ByVal TransactionID As Integer, ByVal ReleaseToResident As libLockdown.FinancialEntity, ByVal ProxyCardName As String, ByVal Amount As Integer, ByVal StartingBalance As Long, _
                                    Optional ByRef Errors As String = "") As Boolean
        ' Loads an already active card. A timeout counts as success only if the balance, in cents,
        ' now equals StartingBalance plus Amount: starting at 500 and loading 2000 needs 2500.
        ' Otherwise Errors is set and the timeout is rethrown, unlike ActivateAndLoadCard and
        ' SetPINAndLoad, which only set Errors.
        LoadCard = False
        Try
            Dim Svc = ServiceWrappers.GetDebitCardsTokenized

            Dim Request As New TokenizedDebitCardsService.ITokenizedDebitCardsLoadRequest _
            With {.LockdownTransactionID = TransactionID, _
                  .Amount = modMisc.MoneyFormat(Amount).TrimStart("$"c).Replace(",", ""), _
                  .ProxyCardName = ProxyCardName, _
                  .ResidentGUID = ReleaseToResident.GUIDRef.ToString()}

            ' Uses the same request type as activation, but without the booking number or name
            ' fields.
            Dim res As TokenizedDebitCardsService.ITokenizedDebitCardsActivateAndLoadResponse = Svc.Load(ServiceToken, EmailCode, Request)

            If Not res.Success Then
                Throw New Exception("ERROR: could not load card:  " & res.ErrorMessage)
            Else
                LoadCard = True
            End If
        Catch ex As TimeoutException
            Try
                Dim Bal As Long = GetCardBalanceLong(ProxyCardName)
                If Bal <> Amount + StartingBalance Then
                    Errors = "DebitCardLoadException"
                    ' Rethrows the TimeoutException, and the inner Catch sets Errors and passes it
                    ' on. Exceptions thrown from these Catch blocks are not logged by the sibling
                    ' general Catch.
                    Throw
                Else
                    LoadCard = True
                End If

            Catch ex2 As Exception
                Errors = "DebitCardLoadException"
                Throw
            End Try
        Catch ex As Exception
            WriteException(ex.Message)
            Throw
        End Try
    End Function

    ''' <summary>
    ''' In demo mode nothing is sent and the call simply succeeds.
    ''' </summary>
    Public Shared Sub WorkReleaseGraduate(ByVal ProxyCardName As String)
        Try
            If Not GlobalSettings.UserOptions.DebitDemoMode Then

                Dim Svc = ServiceWrappers.GetDebitCardsTokenized

                Dim Request As New TokenizedDebitCardsService.ITokenizedDebitCardsWorkReleaseGraduateRequest _
                With {.ProxyCardName = ProxyCardName}
                Dim res As TokenizedDebitCardsService.ITokenizedDebitCardsWorkReleaseGraduateResponse = Svc.WorkReleaseGraduate(ServiceToken, EmailCode, Request)

                If Not res.Success Then
                    Throw New Exception("ERROR: could not graduate card: " & res.ErrorMessage)
                End If
            End If
        Catch ex As Exception
            WriteException(ex.Message)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Registers a per-diem card with the resident's identity and address, then records the card as
    ''' a property of the resident under WorkReleaseDebitCardPropertyGroupID. The property is
    ''' created even in demo mode, where the service call is skipped. It is not created when
    ''' registration fails, because the exception leaves before that step.
    ''' </summary>
    Public Shared Sub RegisterPerDiemCard(ByVal ProxyCardName As String, ByVal ReleaseToResident As libLockdown.FinancialEntity, ByVal ReleaseToContact As libLockdown.Contact, Optional ByRef Errors As String = "")
        Try
            If Not GlobalSettings.UserOptions.DebitDemoMode Then
                Dim Svc = ServiceWrappers.GetDebitCardsTokenized

                ' The SSN is sent without dashes. Name, birth date and address come from
                ' GetResidentRequestInfo.
                Dim Request As New TokenizedDebitCardsService.ITokenizedDebitCardsLoadRequest _
                With {.ProxyCardName = ProxyCardName _
                    , .BookingNumber = ReleaseToResident.BookingID _
                     , .ResidentGUID = ReleaseToResident.GUIDRef.ToString _
                     , .SSN = ReleaseToResident.SocialSecurityID.Replace("-", "")}

                GetResidentRequestInfo(Request, ReleaseToResident, ReleaseToContact)

                Dim res As TokenizedDebitCardsService.ITokenizedDebitCardsActivateAndLoadResponse = Svc.RegisterPerDiemCard(ServiceToken, EmailCode, Request)

                If Not res.Success Then
                    Throw New Exception("ERROR: could not activate And load card:  " & res.ErrorMessage)
                End If
            End If

            ReleaseToResident.CreateProperty("Caldenex Per Diem Card", 0, GlobalSettings.UserOptions.WorkReleaseDebitCardPropertyGroupID, DateNow, "Caldenex Per Diem Card", "", "", "", ProxyCardName)

        Catch ex As Exception
            WriteException(ex.Message)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Same steps as RegisterPerDiemCard, but it calls RegisterDirectDepositCard and files the
    ''' property under WorkReleaseDirectDepositCardPropertyGroupID.
    ''' </summary>
    Public Shared Sub RegisterDirectDepositCard(ByVal ProxyCardName As String, ByVal ReleaseToResident As libLockdown.FinancialEntity, ByVal ReleaseToContact As libLockdown.Contact, Optional ByRef Errors As String = "")
        Try
            If Not GlobalSettings.UserOptions.DebitDemoMode Then
                Dim Svc = ServiceWrappers.GetDebitCardsTokenized

                Dim Request As New TokenizedDebitCardsService.ITokenizedDebitCardsLoadRequest _
                With {.ProxyCardName = ProxyCardName _
                    , .BookingNumber = ReleaseToResident.BookingID _
                     , .ResidentGUID = ReleaseToResident.GUIDRef.ToString _
                     , .SSN = ReleaseToResident.SocialSecurityID.Replace("-", "")}

                GetResidentRequestInfo(Request, ReleaseToResident, ReleaseToContact)

                Dim res As TokenizedDebitCardsService.ITokenizedDebitCardsActivateAndLoadResponse = Svc.RegisterDirectDepositCard(ServiceToken, EmailCode, Request)

                If Not res.Success Then
                    Throw New Exception("ERROR: could not activate And load card:  " & res.ErrorMessage)
                End If
            End If

            ReleaseToResident.CreateProperty("Caldenex Direct Deposit Card", 0, GlobalSettings.UserOptions.WorkReleaseDirectDepositCardPropertyGroupID, DateNow, "Caldenex Direct Deposit Card", "", "", "", ProxyCardName)

        Catch ex As Exception
            WriteException(ex.Message)
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Loads a card and also sends the resident's birth date. The starting balance is read before
    ''' the load so that a timeout can be judged: success needs the balance to reach OriginalBalance
    ''' plus Amount, and otherwise Errors is set without throwing.
    ''' </summary>
    Public Shared Sub SetPINAndLoad(ByVal TransactionID As Integer, ByVal ReleaseToResident As libLockdown.FinancialEntity, ByVal ProxyCardName As String, ByVal Amount As Integer, Optional ByRef Errors As String = "")
        Dim OriginalBalance As Long = 0
        Try
            Dim Svc = ServiceWrappers.GetDebitCardsTokenized

            Dim Request As New TokenizedDebitCardsService.ITokenizedDebitCardsLoadRequest _
            With {.LockdownTransactionID = TransactionID, _
                   .Amount = modMisc.MoneyFormat(Amount).TrimStart("$"c).Replace(",", ""), _
                   .ProxyCardName = ProxyCardName, _
                   .ResidentGUID = ReleaseToResident.GUIDRef.ToString(), _
                   .DateOfBirth = ReleaseToResident.Birthday}
            ' Read before Load is called. A non-timeout failure here is logged and rethrown before
            ' any load is attempted.
            OriginalBalance = GetCardBalanceLong(ProxyCardName)
            Dim res As TokenizedDebitCardsService.ITokenizedDebitCardsActivateAndLoadResponse = Svc.Load(ServiceToken, EmailCode, Request)

            If Not res.Success Then
                Throw New Exception("ERROR: could not load card:  " & res.ErrorMessage)
            End If
        Catch exTimeout As TimeoutException
            Try
                Dim Bal As Long = GetCardBalanceLong(ProxyCardName)
                If Bal <> Amount + OriginalBalance Then
                    Errors = "DebitCardLoadException"
                End If
            Catch ex As Exception
                Errors = "DebitCardLoadException"
            End Try
        Catch ex As Exception
            WriteException(ex.Message)
            Throw
        End Try
    End Sub

    ''' <param name="Request">Request to populate with Resident's contact information</param>
    ''' <param name="ReleaseToResident">Resident information to create per diem card for</param>
    ''' <param name="ReleaseToContact">Contact information. If "Primary" contact, Resident information is used instead</param>
    ''' <remarks>Uses contact when provided and is not "primary"</remarks>
    Private Shared Sub GetResidentRequestInfo(ByRef Request As TokenizedDebitCardsService.ITokenizedDebitCardsLoadRequest, ByVal ReleaseToResident As FinancialEntity, ByVal ReleaseToContact As Contact)
        ' Name and birth date come from the contact only when it is not the primary contact.
        ' Otherwise they come from the resident.
        If ReleaseToContact IsNot Nothing AndAlso ReleaseToContact.Type <> Contact.ContactType.Primary Then
            Request.FirstName = ReleaseToContact.FirstName
            Request.MiddleName = ReleaseToContact.MiddleName
            Request.LastName = ReleaseToContact.LastName
            Request.DateOfBirth = ReleaseToContact.Birthday
        Else
            Request.FirstName = ReleaseToResident.FirstName
            Request.MiddleName = ReleaseToResident.MiddleName
            Request.LastName = ReleaseToResident.LastName
            Request.DateOfBirth = ReleaseToResident.Birthday
            ' A primary contact supplies the birth date only when the resident's birth date is not
            ' later than the empty-date value.
            If ReleaseToContact IsNot Nothing AndAlso ReleaseToContact.Type = Contact.ContactType.Primary AndAlso ReleaseToResident.Birthday <= #1/1/1900# Then
                Request.DateOfBirth = ReleaseToContact.Birthday
            End If
        End If

        ' Any supplied contact, primary or not, provides the address. Without one, the resident's
        ' primary contact is looked up.
        If ReleaseToContact IsNot Nothing Then
            Request.Address1 = ReleaseToContact.HomeStreet
            Request.City = ReleaseToContact.HomeCity
            Request.State = ReleaseToContact.HomeState
            Request.Zip = ReleaseToContact.HomeZIP
        Else
            Dim PrimaryContactList As New ContactList
            PrimaryContactList.DBFind(ContactList.DBFindEnum.ByEntityIDAndType, ReleaseToResident.EntityID, Contact.ContactType.Primary)
            ' Exactly one primary contact is required. Zero or several throw for library 1, and
            ' for other libraries the address fields are left unset.
            If PrimaryContactList.Count = 1 Then
                Dim PrimaryContact = PrimaryContactList.Item(0)
                Request.Address1 = PrimaryContact.HomeStreet
                Request.City = PrimaryContact.HomeCity
                Request.State = PrimaryContact.HomeState
                Request.Zip = PrimaryContact.HomeZIP
            ElseIf GlobalSettings.UserOptions.DebitCardLibrary = 1 Then 'UWC
                'per diem card
                Throw New Exception("Resident needs a primary contact for address information")

            Else
                'H2H Transfer Card
                'XML Schema will take in incomplete contact information.  
            End If
        End If
    End Sub

End Class
