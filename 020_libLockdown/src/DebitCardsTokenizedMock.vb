' Simulates a tokenized debit card service in memory behind the ITokenizedDebitCards interface.
' Each public call first checks that the request carries the fields that operation needs, and
' throws an Exception naming the operation if any check fails. It then routes the request by
' GlobalSettings.UserOptions.DebitCardLibrary to one of two nested simulators. RapidMockService
' keeps a transaction ledger plus card balances and builds per-day batches from the ledger, while
' CaldenexMockService keeps balances only. Both simulators live as long as the outer instance, so
' cards registered or loaded in one call are seen by later calls on that instance; the token and
' email code arguments are never read.
Imports libLockdown.TokenizedDebitCardsService
Imports Newtonsoft.Json

Partial Public Class DebitCardsTokenizedMock
    Implements ITokenizedDebitCards
    ''' <summary>
    ''' Simulator used when the library setting selects Rapid; its ledger and cards persist across
    ''' calls on this instance.
    ''' </summary>
    Private RapidMock As RapidMockService
    ''' <summary>
    ''' Simulator used for every other library setting; holds card balances for the life of this
    ''' instance.
    ''' </summary>
    Private CaldenexMock As CaldenexMockService
    ''' <summary>
    ''' Both simulators start empty, so each new DebitCardsTokenizedMock begins with no cards, no
    ''' ledger and no preloaded batch response.
    ''' </summary>
    Public Sub New()
        RapidMock = New RapidMockService
        CaldenexMock = New CaldenexMockService
    End Sub

    ''' <summary>
    ''' Reads a JSON file shaped like a get-batches response and hands it to the Rapid simulator.
    ''' From then on, every Rapid GetBatches call returns that object as is, whatever has been
    ''' loaded or voided.
    ''' </summary>
    Public Sub LoadResponseFromFile(FilePath As String)
        Try
            Dim FileContents = IO.File.ReadAllText(FilePath)
            ' Newtonsoft maps the file onto the response type; a missing file or malformed JSON
            ' raises here and reaches the caller through the Catch block.
            Dim Batches = JsonConvert.DeserializeObject(Of ITokenizedDebitCardsGetBatchesResponse)(FileContents)
            RapidMock.PreLoadResponse(Batches)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Only a non-empty proxy name is required. Asking about a proxy that was never loaded still
    ''' succeeds, with a balance string of 0.00, on either library.
    ''' </summary>
    Public Function AccountInquiry(token As String, emailCode As Integer, RequestInfo As ITokenizedDebitCardsAccountInquiryRequest) As ITokenizedDebitCardsAccountInquiryResponse Implements ITokenizedDebitCards.AccountInquiry
        Dim Formatted As Boolean = True

        Formatted = Formatted AndAlso RequestInfo.ProxyCardName IsNot Nothing AndAlso RequestInfo.ProxyCardName <> ""
        If Not Formatted Then Throw New Exception("Tokenized debit service; unload for void format is incorrect")

        ' A DebitCardLibrary of 1 selects Rapid. Every other value, including 0, falls through to
        ' Caldenex.
        If GlobalSettings.UserOptions.DebitCardLibrary = libDebitCards.ModGeneral.DebitLibrary.Rapid Then
            Return RapidMock.AccountInquiry(RequestInfo)
        End If

        Return CaldenexMock.AccountInquiry(RequestInfo)
    End Function
    ''' <summary>
    ''' Validates the full set of identity and address fields before activating a card with an
    ''' initial amount.
    ''' </summary>
    Public Function ActivateAndLoad(token As String, emailCode As Integer, RequestInfo As ITokenizedDebitCardsLoadRequest) As ITokenizedDebitCardsActivateAndLoadResponse Implements ITokenizedDebitCards.ActivateAndLoad
        Dim Formatted As Boolean = True

        ' Address1, BookingNumber, City, MiddleName, State and Zip only have to be non-Nothing, so
        ' empty strings pass; names, amount, proxy and resident GUID must also be non-empty.
        Formatted = Formatted AndAlso RequestInfo.Address1 IsNot Nothing
        Formatted = Formatted AndAlso RequestInfo.Amount IsNot Nothing AndAlso RequestInfo.Amount <> ""
        Formatted = Formatted AndAlso RequestInfo.BookingNumber IsNot Nothing
        Formatted = Formatted AndAlso RequestInfo.City IsNot Nothing
        ' An unset Date holds the default value of year 1, which is not after 1/1/1900, so a
        ' request without a birth date fails here.
        Formatted = Formatted AndAlso RequestInfo.DateOfBirth > #1/1/1900#
        Formatted = Formatted AndAlso RequestInfo.FirstName IsNot Nothing AndAlso RequestInfo.FirstName <> ""
        Formatted = Formatted AndAlso RequestInfo.LastName IsNot Nothing AndAlso RequestInfo.LastName <> ""
        ' Zero is treated as "no transaction ID" and rejected.
        Formatted = Formatted AndAlso RequestInfo.LockdownTransactionID <> 0
        Formatted = Formatted AndAlso RequestInfo.MiddleName IsNot Nothing
        Formatted = Formatted AndAlso RequestInfo.ProxyCardName IsNot Nothing AndAlso RequestInfo.ProxyCardName <> ""
        Formatted = Formatted AndAlso RequestInfo.ResidentGUID IsNot Nothing AndAlso RequestInfo.ResidentGUID <> ""
        Formatted = Formatted AndAlso RequestInfo.State IsNot Nothing
        Formatted = Formatted AndAlso RequestInfo.Zip IsNot Nothing
        If Not Formatted Then Throw New Exception("Tokenized debit service; activate and load format is incorrect")

        If GlobalSettings.UserOptions.DebitCardLibrary = libDebitCards.ModGeneral.DebitLibrary.Rapid Then
            Return RapidMock.ActivateAndLoad(RequestInfo)
        End If

        Return CaldenexMock.ActivateAndLoad(RequestInfo)
    End Function
    ''' <summary>
    ''' Requires a transaction ID, proxy name and resident GUID, then zeroes the card's balance in
    ''' the selected simulator.
    ''' </summary>
    Public Function UnloadForVoid(token As String, emailCode As Integer, RequestInfo As ITokenizedDebitCardsVoidRequest) As ITokenizedDebitCardsVoidResponse Implements ITokenizedDebitCards.UnloadForVoid
        Dim Formatted As Boolean = True

        ' On this request type the transaction ID is checked against Nothing rather than against
        ' zero.
        Formatted = Formatted AndAlso RequestInfo.LockdownTransactionID IsNot Nothing
        Formatted = Formatted AndAlso RequestInfo.ProxyCardName IsNot Nothing AndAlso RequestInfo.ProxyCardName <> ""
        Formatted = Formatted AndAlso RequestInfo.ResidentGUID IsNot Nothing AndAlso RequestInfo.ResidentGUID <> ""
        If Not Formatted Then Throw New Exception("Tokenized debit service; unload for void format is incorrect")

        If GlobalSettings.UserOptions.DebitCardLibrary = libDebitCards.ModGeneral.DebitLibrary.Rapid Then
            Return RapidMock.UnloadCard(RequestInfo)
        End If

        Return CaldenexMock.UnloadCard(RequestInfo)
    End Function
    ''' <summary>
    ''' Only the since-date is validated. Neither simulator path shown filters on it; Rapid returns
    ''' either the preloaded response or every ledger day.
    ''' </summary>
    Public Function GetBatches(token As String, emailCode As Integer, RequestInfo As ITokenizedDebitCardsGetBatchesRequest) As ITokenizedDebitCardsGetBatchesResponse Implements ITokenizedDebitCards.GetBatches
        Dim Formatted As Boolean = True

        ' CDate converts SinceDate first, so a value it cannot convert raises a cast exception
        ' before this format message is reached.
        Formatted = Formatted AndAlso CDate(RequestInfo.SinceDate) > #1/1/1900#
        If Not Formatted Then Throw New Exception("Tokenized debit service; get batches format is incorrect")

        If GlobalSettings.UserOptions.DebitCardLibrary = libDebitCards.ModGeneral.DebitLibrary.Rapid Then
            Return RapidMock.GetBatches(RequestInfo)
        End If

        ' Caldenex has no batch report, so callers on any library other than 1 get this exception.
        Throw New Exception("Getting batches via web service is not possible with Caldenex")
    End Function
    ''' <summary>
    ''' A top-up of an existing card: only amount, proxy and resident GUID are required, since
    ''' identity was supplied when the card was created.
    ''' </summary>
    Public Function Load(Token As String, EmailCode As Integer, RequestInfo As ITokenizedDebitCardsLoadRequest) As ITokenizedDebitCardsActivateAndLoadResponse Implements ITokenizedDebitCards.Load
        Dim Formatted As Boolean = True

        Formatted = Formatted AndAlso RequestInfo.Amount IsNot Nothing AndAlso RequestInfo.Amount <> ""
        Formatted = Formatted AndAlso RequestInfo.ProxyCardName IsNot Nothing AndAlso RequestInfo.ProxyCardName <> ""
        Formatted = Formatted AndAlso RequestInfo.ResidentGUID IsNot Nothing AndAlso RequestInfo.ResidentGUID <> ""
        If Not Formatted Then Throw New Exception("Tokenized debit service; load format is incorrect")

        If GlobalSettings.UserOptions.DebitCardLibrary = libDebitCards.ModGeneral.DebitLibrary.Rapid Then
            Return RapidMock.Load(RequestInfo)
        End If

        Return CaldenexMock.Load(RequestInfo)
    End Function
    ''' <summary>
    ''' Requires only a proxy name. On the Caldenex path the call always reports success and changes
    ''' no stored card.
    ''' </summary>
    Public Function WorkReleaseGraduate(Token As String, EmailCode As Integer, RequestInfo As ITokenizedDebitCardsWorkReleaseGraduateRequest) As ITokenizedDebitCardsWorkReleaseGraduateResponse Implements ITokenizedDebitCards.WorkReleaseGraduate
        Dim Formatted As Boolean = True

        Formatted = Formatted AndAlso RequestInfo.ProxyCardName IsNot Nothing AndAlso RequestInfo.ProxyCardName <> ""
        If Not Formatted Then Throw New Exception("Tokenized debit service; WorkReleaseGraduate format is incorrect")

        If GlobalSettings.UserOptions.DebitCardLibrary = libDebitCards.ModGeneral.DebitLibrary.Rapid Then
            Return RapidMock.WorkReleaseGraduate(RequestInfo)
        End If

        Return CaldenexMock.WorkReleaseGraduate(RequestInfo)
    End Function
    ''' <summary>
    ''' Creates a card without funding it, so Amount and LockdownTransactionID are not checked; the
    ''' identity and address fields follow the same rules as ActivateAndLoad.
    ''' </summary>
    Public Function RegisterPerDiemCard(Token As String, EmailCode As Integer, RequestInfo As ITokenizedDebitCardsLoadRequest) As ITokenizedDebitCardsActivateAndLoadResponse Implements ITokenizedDebitCards.RegisterPerDiemCard
        Dim Formatted As Boolean = True

        Formatted = Formatted AndAlso RequestInfo.Address1 IsNot Nothing
        Formatted = Formatted AndAlso RequestInfo.BookingNumber IsNot Nothing
        Formatted = Formatted AndAlso RequestInfo.City IsNot Nothing
        Formatted = Formatted AndAlso RequestInfo.DateOfBirth > #1/1/1900#
        Formatted = Formatted AndAlso RequestInfo.FirstName IsNot Nothing AndAlso RequestInfo.FirstName <> ""
        Formatted = Formatted AndAlso RequestInfo.LastName IsNot Nothing AndAlso RequestInfo.LastName <> ""
        Formatted = Formatted AndAlso RequestInfo.MiddleName IsNot Nothing
        Formatted = Formatted AndAlso RequestInfo.ProxyCardName IsNot Nothing AndAlso RequestInfo.ProxyCardName <> ""
        Formatted = Formatted AndAlso RequestInfo.ResidentGUID IsNot Nothing AndAlso RequestInfo.ResidentGUID <> ""
        Formatted = Formatted AndAlso RequestInfo.State IsNot Nothing
        Formatted = Formatted AndAlso RequestInfo.Zip IsNot Nothing
        ' Registration checks SSN in place of Amount and LockdownTransactionID. The Caldenex register
        ' calls store a zero balance and never read Amount.
        Formatted = Formatted AndAlso Not String.IsNullOrWhiteSpace(RequestInfo.SSN)
        If Not Formatted Then Throw New Exception("Tokenized debit service; RegisterPerDiemCard format is incorrect")

        If GlobalSettings.UserOptions.DebitCardLibrary = libDebitCards.ModGeneral.DebitLibrary.Rapid Then
            Return RapidMock.RegisterPerDiemCard(RequestInfo)
        End If

        Return CaldenexMock.RegisterPerDiemCard(RequestInfo)
    End Function
    ''' <summary>
    ''' Uses the same checks as RegisterPerDiemCard, SSN included, and on Caldenex likewise
    ''' registers the proxy with a zero balance.
    ''' </summary>
    Public Function RegisterDirectDepositCard(Token As String, EmailCode As Integer, RequestInfo As ITokenizedDebitCardsLoadRequest) As ITokenizedDebitCardsActivateAndLoadResponse Implements ITokenizedDebitCards.RegisterDirectDepositCard
        Dim Formatted As Boolean = True

        Formatted = Formatted AndAlso RequestInfo.Address1 IsNot Nothing
        Formatted = Formatted AndAlso RequestInfo.BookingNumber IsNot Nothing
        Formatted = Formatted AndAlso RequestInfo.City IsNot Nothing
        Formatted = Formatted AndAlso RequestInfo.DateOfBirth > #1/1/1900#
        Formatted = Formatted AndAlso RequestInfo.FirstName IsNot Nothing AndAlso RequestInfo.FirstName <> ""
        Formatted = Formatted AndAlso RequestInfo.LastName IsNot Nothing AndAlso RequestInfo.LastName <> ""
        Formatted = Formatted AndAlso RequestInfo.MiddleName IsNot Nothing
        Formatted = Formatted AndAlso RequestInfo.ProxyCardName IsNot Nothing AndAlso RequestInfo.ProxyCardName <> ""
        Formatted = Formatted AndAlso RequestInfo.ResidentGUID IsNot Nothing AndAlso RequestInfo.ResidentGUID <> ""
        Formatted = Formatted AndAlso RequestInfo.State IsNot Nothing
        Formatted = Formatted AndAlso RequestInfo.Zip IsNot Nothing
        Formatted = Formatted AndAlso Not String.IsNullOrWhiteSpace(RequestInfo.SSN)
        If Not Formatted Then Throw New Exception("Tokenized debit service; RegisterDirectDepositCard format is incorrect")

        If GlobalSettings.UserOptions.DebitCardLibrary = libDebitCards.ModGeneral.DebitLibrary.Rapid Then
            Return RapidMock.RegisterDirectDepositCard(RequestInfo)
        End If

        Return CaldenexMock.RegisterDirectDepositCard(RequestInfo)
    End Function
    ''' <summary>
    ''' Validation fails on the first false check because AndAlso stops evaluating once Formatted is
    ''' False; every field is still required.
    ''' </summary>
    Public Function SetPINAndLoad(Token As String, EmailCode As Integer, RequestInfo As ITokenizedDebitCardsLoadRequest) As ITokenizedDebitCardsActivateAndLoadResponse Implements ITokenizedDebitCards.SetPINAndLoad
        Dim Formatted As Boolean = True

        ' This checks the same fields as ActivateAndLoad. Caldenex, however, treats SetPINAndLoad as a
        ' load, so the proxy must already be registered or activated.
        Formatted = Formatted AndAlso RequestInfo.Address1 IsNot Nothing
        Formatted = Formatted AndAlso RequestInfo.Amount IsNot Nothing AndAlso RequestInfo.Amount <> ""
        Formatted = Formatted AndAlso RequestInfo.BookingNumber IsNot Nothing
        Formatted = Formatted AndAlso RequestInfo.City IsNot Nothing
        Formatted = Formatted AndAlso RequestInfo.DateOfBirth > #1/1/1900#
        Formatted = Formatted AndAlso RequestInfo.FirstName IsNot Nothing AndAlso RequestInfo.FirstName <> ""
        Formatted = Formatted AndAlso RequestInfo.LastName IsNot Nothing AndAlso RequestInfo.LastName <> ""
        Formatted = Formatted AndAlso RequestInfo.LockdownTransactionID <> 0
        Formatted = Formatted AndAlso RequestInfo.MiddleName IsNot Nothing
        Formatted = Formatted AndAlso RequestInfo.ProxyCardName IsNot Nothing AndAlso RequestInfo.ProxyCardName <> ""
        Formatted = Formatted AndAlso RequestInfo.ResidentGUID IsNot Nothing AndAlso RequestInfo.ResidentGUID <> ""
        Formatted = Formatted AndAlso RequestInfo.State IsNot Nothing
        Formatted = Formatted AndAlso RequestInfo.Zip IsNot Nothing
        If Not Formatted Then Throw New Exception("Tokenized debit service; SetPINAndLoad format is incorrect")

        If GlobalSettings.UserOptions.DebitCardLibrary = libDebitCards.ModGeneral.DebitLibrary.Rapid Then
            Return RapidMock.SetPINAndLoad(RequestInfo)
        End If

        Return CaldenexMock.SetPINAndLoad(RequestInfo)
    End Function

    Partial Private Class RapidMockService
        ''' <summary>
        ''' Ledger of every load and unload in call order. A proxy counts as loaded if any entry
        ''' carries its number, and GetBatches groups these entries by day.
        ''' </summary>
        Private Transactions As New List(Of ITokenizedDebitCardsBatchTransaction)
        ''' <summary>
        ''' Response returned by GetBatches once PreLoadResponse has set bUseCustomResponse.
        ''' </summary>
        Private WebResponse As New ITokenizedDebitCardsGetBatchesResponse()
        Private bUseCustomResponse As Boolean = False
        ''' <summary>
        ''' Current balance per proxy, kept in hundredths of the request Amount; each entry is added
        ''' together with its first ledger entry.
        ''' </summary>
        Private StoredCards As New List(Of CardInfo)
        ''' <summary>
        ''' Running count of batches built. It is never reset, so batch IDs keep rising across
        ''' GetBatches calls on the same instance.
        ''' </summary>
        Private BatchesMade As Integer = 0
        ''' <summary>
        ''' Proxy and balance pair; Balance is a Long of hundredths, so "12.34" is stored as 1234.
        ''' </summary>
        Private Class CardInfo
            Public Property CardProxy As String
            Public Property Balance As Long
        End Class
        ''' <summary>
        ''' After this call, GetBatches ignores the ledger entirely and returns the given object; no
        ''' call shown here clears the flag.
        ''' </summary>
        Public Sub PreLoadResponse(Response As ITokenizedDebitCardsGetBatchesResponse)
            WebResponse = Response
            bUseCustomResponse = True
        End Sub
        ''' <summary>
        ''' Checks the ledger rather than StoredCards, so a proxy that has been unloaded to zero
        ''' still counts as loaded.
        ''' </summary>
        Private Function CardHasBeenLoaded(CardProxy As String) As Boolean
            Return (From T As ITokenizedDebitCardsBatchTransaction In Transactions Where T.CardProxyNumber = CardProxy).Count > 0
        End Function
        ''' <summary>
        ''' Returns Nothing for an unknown proxy; callers here only call it after CardHasBeenLoaded
        ''' succeeds.
        ''' </summary>
        Private Function GetCard(CardProxy As String) As CardInfo
            Return (From C As CardInfo In StoredCards Where C.CardProxy = CardProxy).FirstOrDefault
        End Function
        ''' <summary>
        ''' Starts from a failure response and only switches to success when the proxy has no ledger
        ''' entries, so each proxy can be activated once per instance.
        ''' </summary>
        Public Function ActivateAndLoad(RequestInfo As ITokenizedDebitCardsLoadRequest) As ITokenizedDebitCardsActivateAndLoadResponse
            ActivateAndLoad = New ITokenizedDebitCardsActivateAndLoadResponse()
            ActivateAndLoad.ErrorMessage = "Error activating and loading card for Rapid."
            ActivateAndLoad.Success = False

            If Not CardHasBeenLoaded(RequestInfo.ProxyCardName) Then
                Dim Transaction As New ITokenizedDebitCardsBatchTransaction
                ' Amount is a string that Visual Basic converts for the multiplication, for
                ' example "25.50" * 100 = 2550; text that cannot be converted raises a cast
                ' exception.
                Transaction.Amount = RequestInfo.Amount * 100
                Transaction.CardProxyNumber = RequestInfo.ProxyCardName
                ' Reference numbers run 1, 2, 3 in ledger order; entries are only ever appended,
                ' so no number repeats within an instance.
                Transaction.ReferenceNumber = Transactions.Count + 1
                Transaction.TransactionDate = DateUtcNow()
                Transactions.Add(Transaction)

                ' The card starts with the same hundredths as the first ledger entry, which keeps
                ' the balance and the ledger total equal after activation.
                StoredCards.Add(New CardInfo With {.Balance = Transaction.Amount, .CardProxy = Transaction.CardProxyNumber})

                ActivateAndLoad.ErrorMessage = "Success"
                ActivateAndLoad.Success = True
            Else
                ActivateAndLoad.ErrorMessage += $" Card {RequestInfo.ProxyCardName} has already been loaded"
                ' Leaves the response as failure, with the proxy name appended to the default
                ' error text.
                Exit Function
            End If
        End Function
        ''' <summary>
        ''' Unknown proxies are reported as a successful zero balance, not as an error.
        ''' </summary>
        Public Function AccountInquiry(RequestInfo As ITokenizedDebitCardsAccountInquiryRequest) As ITokenizedDebitCardsAccountInquiryResponse
            AccountInquiry = New ITokenizedDebitCardsAccountInquiryResponse()
            AccountInquiry.Success = False
            AccountInquiry.AmountString = "0.00"
            AccountInquiry.ErrorMessage = "Error getting balance for Rapid."

            If CardHasBeenLoaded(RequestInfo.ProxyCardName) Then
                ' The card is found because, in the code shown, every ledger entry is created
                ' alongside or after its StoredCards entry.
                Dim Card = GetCard(RequestInfo.ProxyCardName)
                ' Any leading dollar signs from MoneyFormat are removed so AmountString carries
                ' just the number.
                AccountInquiry.AmountString = MoneyFormat(Card.Balance).TrimStart("$")
                AccountInquiry.Success = True
            Else
                AccountInquiry.Success = True
                AccountInquiry.AmountString = "0.00"
            End If
            AccountInquiry.ErrorMessage = "Success"
        End Function
        ''' <summary>
        ''' Voiding records a reversing ledger entry equal to the whole current balance, then zeroes
        ''' the card.
        ''' </summary>
        Public Function UnloadCard(RequestInfo As ITokenizedDebitCardsVoidRequest) As ITokenizedDebitCardsVoidResponse
            UnloadCard = New ITokenizedDebitCardsVoidResponse()
            UnloadCard.Success = False
            UnloadCard.ErrorMessage = "Error unloading card for Rapid."

            If CardHasBeenLoaded(RequestInfo.ProxyCardName) Then
                Dim Card = GetCard(RequestInfo.ProxyCardName)

                Dim Transaction As New ITokenizedDebitCardsBatchTransaction
                ' A card holding 2550 produces an entry of -2550, so that day's batch total nets
                ' the earlier load; a card already at zero adds a 0 entry.
                Transaction.Amount = -1 * Card.Balance
                Transaction.CardProxyNumber = RequestInfo.ProxyCardName
                Transaction.ReferenceNumber = Transactions.Count + 1
                Transaction.TransactionDate = DateUtcNow()
                Transactions.Add(Transaction)

                ' The card stays in StoredCards and the ledger, so a later ActivateAndLoad for the
                ' same proxy is still refused.
                Card.Balance = 0

                UnloadCard.Success = True
                UnloadCard.ErrorMessage = "Success"
            Else
                UnloadCard.ErrorMessage += $" Cannot void card {RequestInfo.ProxyCardName}. It has not been loaded."
                Exit Function
            End If
        End Function
        ''' <summary>
        ''' Returns the preloaded object when one exists; otherwise builds one batch per calendar
        ''' day found in the ledger.
        ''' </summary>
        Public Function GetBatches(RequestInfo As ITokenizedDebitCardsGetBatchesRequest) As ITokenizedDebitCardsGetBatchesResponse
            If bUseCustomResponse Then Return WebResponse
            GetBatches = New ITokenizedDebitCardsGetBatchesResponse()
            GetBatches.ErrorMessage = "Error getting batches for Rapid."
            GetBatches.Success = False

            Dim Batches As New List(Of ITokenizedDebitCardsBatch)

            ' Time of day is dropped, and Distinct keeps the first appearance of each day in
            ' ledger order.
            Dim Dates As List(Of Date) = (From t As ITokenizedDebitCardsBatchTransaction In Transactions Select t.TransactionDate.Date).Distinct.ToList

            For Each D In Dates
                Dim Batch As New ITokenizedDebitCardsBatch
                Batch.BatchAmount = 0
                ' IDs continue from earlier calls: if the first call built batches 1 and 2 for two
                ' days, a second call over the same ledger builds 3 and 4.
                Batch.BatchID = BatchesMade + 1
                Batch.BatchDate = D & " 00:00:01"
                ' Example: loads of 1000 and 500 on one day and a void of -1500 the next give two
                ' batches, totalling 1500 and -1500.
                Dim DayTransactions As List(Of ITokenizedDebitCardsBatchTransaction) = (From t As ITokenizedDebitCardsBatchTransaction In Transactions Where t.TransactionDate.Date = D).ToList
                For Each T In DayTransactions
                    Batch.BatchAmount += T.Amount
                Next T
                Batch.Transactions = DayTransactions.ToArray
                Batches.Add(Batch)
                BatchesMade += 1
            Next D

            GetBatches.Batches = Batches.ToArray
            GetBatches.Success = True
            ' With an empty ledger this still reports success, with zero batches.
            GetBatches.ErrorMessage = $"Success. {GetBatches.Batches.Count} batches."
        End Function
    End Class

    ''' <summary>
    ''' Caldenex keeps balances only. It has no ledger and no batch report.
    ''' </summary>
    Private Class CaldenexMockService
        ''' <summary>
        ''' Balances per proxy in hundredths; registration, activation and loading all go through
        ''' this list, and nothing is ever removed from it.
        ''' </summary>
        Private StoredCards As New List(Of CardInfo)
        Private Class CardInfo
            Public Property CardProxy As String
            Public Property Balance As Long
        End Class
        Private Function GetCard(CardProxy As String) As CardInfo
            Return (From C As CardInfo In StoredCards Where C.CardProxy = CardProxy).FirstOrDefault
        End Function
        ''' <summary>
        ''' Unlike Rapid, membership here comes from StoredCards, so a card registered with a zero
        ''' balance already counts as loaded.
        ''' </summary>
        Private Function CardHasBeenLoaded(CardProxy As String) As Boolean
            Return (From T As CardInfo In StoredCards Where T.CardProxy = CardProxy).Count > 0
        End Function
        ''' <summary>
        ''' Adds a card with its opening balance, for example Amount "40" becomes 4000; a proxy
        ''' already present is refused.
        ''' </summary>
        Public Function ActivateAndLoad(RequestInfo As ITokenizedDebitCardsLoadRequest) As ITokenizedDebitCardsActivateAndLoadResponse
            ActivateAndLoad = New ITokenizedDebitCardsActivateAndLoadResponse()
            ActivateAndLoad.ErrorMessage = "Error activating and loading card for Caldenex."
            ActivateAndLoad.Success = False

            If Not CardHasBeenLoaded(RequestInfo.ProxyCardName) Then
                Dim Card As New CardInfo With {.CardProxy = RequestInfo.ProxyCardName, .Balance = RequestInfo.Amount * 100}
                StoredCards.Add(Card)

                ActivateAndLoad.Success = True
                ActivateAndLoad.ErrorMessage = "Success"
            Else
                ' The proxy text is appended straight after the default message, with no
                ' separating space.
                ActivateAndLoad.ErrorMessage += $"Card {RequestInfo.ProxyCardName} has already been loaded."
                Exit Function
            End If
        End Function
        ''' <summary>
        ''' Only adds to an existing card; a proxy must first go through ActivateAndLoad or one of
        ''' the Register calls.
        ''' </summary>
        Public Function Load(RequestInfo As ITokenizedDebitCardsLoadRequest) As ITokenizedDebitCardsActivateAndLoadResponse
            Load = New ITokenizedDebitCardsActivateAndLoadResponse()
            Load.ErrorMessage = "Error loading card for Caldenex."
            Load.Success = False

            If Not CardHasBeenLoaded(RequestInfo.ProxyCardName) Then
                Load.ErrorMessage += $"Card {RequestInfo.ProxyCardName} has not been activated and registered."
                Exit Function
            End If

            Dim LoadInto = GetCard(RequestInfo.ProxyCardName)
            ' Adds to the current balance, so 4000 plus Amount "10" gives 5000; a card voided to
            ' zero can still be loaded again.
            LoadInto.Balance += RequestInfo.Amount * 100

            Load.Success = True
            Load.ErrorMessage = "Success"
        End Function
        ''' <summary>
        ''' Reports 0.00 with success for an unknown proxy; otherwise AmountString comes from
        ''' MoneyFormat with leading dollar signs trimmed.
        ''' </summary>
        Public Function AccountInquiry(RequestInfo As ITokenizedDebitCardsAccountInquiryRequest) As ITokenizedDebitCardsAccountInquiryResponse
            AccountInquiry = New ITokenizedDebitCardsAccountInquiryResponse()
            AccountInquiry.Success = False
            AccountInquiry.AmountString = "0.00"
            AccountInquiry.ErrorMessage = "Error getting balance for Caldenex."

            If CardHasBeenLoaded(RequestInfo.ProxyCardName) Then
                Dim Card = GetCard(RequestInfo.ProxyCardName)
                AccountInquiry.AmountString = MoneyFormat(Card.Balance).TrimStart("$")
                AccountInquiry.Success = True
                AccountInquiry.ErrorMessage = "Success"
            Else
                AccountInquiry.Success = True
                AccountInquiry.ErrorMessage = "Success"
            End If
        End Function
        ''' <summary>
        ''' Zeroes the balance but keeps the card, so later loads still work while re-registration
        ''' of the proxy is refused.
        ''' </summary>
        Public Function UnloadCard(RequestInfo As ITokenizedDebitCardsVoidRequest) As ITokenizedDebitCardsVoidResponse
            UnloadCard = New ITokenizedDebitCardsVoidResponse()
            UnloadCard.Success = False
            UnloadCard.ErrorMessage = "Error unloading card for Caldenex."

            If CardHasBeenLoaded(RequestInfo.ProxyCardName) Then
                Dim Card = GetCard(RequestInfo.ProxyCardName)
                Card.Balance = 0
                UnloadCard.Success = True
                UnloadCard.ErrorMessage = "Success"
            Else
                UnloadCard.ErrorMessage += $" Cannot void card {RequestInfo.ProxyCardName}. It has not been loaded."
                Exit Function
            End If
        End Function
        ''' <summary>
        ''' Neither reads nor changes StoredCards; it always returns success.
        ''' </summary>
        Public Function WorkReleaseGraduate(RequestInfo As ITokenizedDebitCardsWorkReleaseGraduateRequest) As ITokenizedDebitCardsWorkReleaseGraduateResponse
            Dim Ret As New ITokenizedDebitCardsWorkReleaseGraduateResponse
            Ret.ErrorMessage = "Success"
            Ret.Success = True
            Return Ret
        End Function
        ''' <summary>
        ''' Registers the proxy with a zero balance; Amount is never read here, so funding comes
        ''' later through Load or SetPINAndLoad.
        ''' </summary>
        Public Function RegisterPerDiemCard(RequestInfo As ITokenizedDebitCardsLoadRequest) As ITokenizedDebitCardsActivateAndLoadResponse
            RegisterPerDiemCard = New ITokenizedDebitCardsActivateAndLoadResponse()
            RegisterPerDiemCard.ErrorMessage = "Error registering per diem card for Caldenex."
            RegisterPerDiemCard.Success = False

            If Not CardHasBeenLoaded(RequestInfo.ProxyCardName) Then
                Dim Card As New CardInfo With {.CardProxy = RequestInfo.ProxyCardName, .Balance = 0}
                StoredCards.Add(Card)

                RegisterPerDiemCard.Success = True
                RegisterPerDiemCard.ErrorMessage = "Success"
            Else
                RegisterPerDiemCard.ErrorMessage += $"Card {RequestInfo.ProxyCardName} has already been registered."
                Exit Function
            End If
        End Function
        ''' <summary>
        ''' Same zero-balance registration as RegisterPerDiemCard; a proxy already known from any
        ''' Caldenex creation call is refused.
        ''' </summary>
        Public Function RegisterDirectDepositCard(RequestInfo As ITokenizedDebitCardsLoadRequest) As ITokenizedDebitCardsActivateAndLoadResponse
            RegisterDirectDepositCard = New ITokenizedDebitCardsActivateAndLoadResponse()
            RegisterDirectDepositCard.ErrorMessage = "Error registering direct deposit card for Caldenex."
            RegisterDirectDepositCard.Success = False

            If Not CardHasBeenLoaded(RequestInfo.ProxyCardName) Then
                Dim Card As New CardInfo With {.CardProxy = RequestInfo.ProxyCardName, .Balance = 0}
                StoredCards.Add(Card)

                RegisterDirectDepositCard.Success = True
                RegisterDirectDepositCard.ErrorMessage = "Success"
            Else
                RegisterDirectDepositCard.ErrorMessage += $"Card {RequestInfo.ProxyCardName} has already been registered."
                Exit Function
            End If
        End Function
        ''' <summary>
        ''' Behaves exactly like Load, including the unregistered-proxy failure, even though the
        ''' outer method also checks the identity fields.
        ''' </summary>
        Public Function SetPINAndLoad(RequestInfo As ITokenizedDebitCardsLoadRequest) As ITokenizedDebitCardsActivateAndLoadResponse
            SetPINAndLoad = New ITokenizedDebitCardsActivateAndLoadResponse()
            SetPINAndLoad.ErrorMessage = "Error loading card for Caldenex."
            SetPINAndLoad.Success = False

            If Not CardHasBeenLoaded(RequestInfo.ProxyCardName) Then
                SetPINAndLoad.ErrorMessage += $"Card {RequestInfo.ProxyCardName} has not been activated and registered."
                Exit Function
            End If

            Dim LoadInto = GetCard(RequestInfo.ProxyCardName)
            ' Adds to the current balance, for example 0 after registration plus Amount "12.5"
            ' gives 1250.
            LoadInto.Balance += RequestInfo.Amount * 100

            SetPINAndLoad.Success = True
            SetPINAndLoad.ErrorMessage = "Success"
        End Function
    End Class
End Class
