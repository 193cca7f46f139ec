Imports libLockdown.TokenizedDebitCardsService

''' <summary>
''' The rest of the tokenized debit card mock: the asynchronous forms of its calls (each runs the
''' synchronous call and hands back its finished task), the transaction history call, and the Rapid
''' mock's load, register and graduate calls.
''' </summary>
Partial Public Class DebitCardsTokenizedMock

    Public Function ActivateAndLoadAsync(token As String, emailCode As Integer, RequestInfo As ITokenizedDebitCardsLoadRequest) As Task(Of ITokenizedDebitCardsActivateAndLoadResponse) Implements ITokenizedDebitCards.ActivateAndLoadAsync
        Return Task.FromResult(ActivateAndLoad(token, emailCode, RequestInfo))
    End Function
    Public Function AccountInquiryAsync(token As String, emailCode As Integer, RequestInfo As ITokenizedDebitCardsAccountInquiryRequest) As Task(Of ITokenizedDebitCardsAccountInquiryResponse) Implements ITokenizedDebitCards.AccountInquiryAsync
        Return Task.FromResult(AccountInquiry(token, emailCode, RequestInfo))
    End Function
    Public Function UnloadForVoidAsync(token As String, emailCode As Integer, RequestInfo As ITokenizedDebitCardsVoidRequest) As Task(Of ITokenizedDebitCardsVoidResponse) Implements ITokenizedDebitCards.UnloadForVoidAsync
        Return Task.FromResult(UnloadForVoid(token, emailCode, RequestInfo))
    End Function
    Public Function GetBatchesAsync(token As String, emailCode As Integer, RequestInfo As ITokenizedDebitCardsGetBatchesRequest) As Task(Of ITokenizedDebitCardsGetBatchesResponse) Implements ITokenizedDebitCards.GetBatchesAsync
        Return Task.FromResult(GetBatches(token, emailCode, RequestInfo))
    End Function
    Public Function LoadAsync(Token As String, EmailCode As Integer, RequestInfo As ITokenizedDebitCardsLoadRequest) As Task(Of ITokenizedDebitCardsActivateAndLoadResponse) Implements ITokenizedDebitCards.LoadAsync
        Return Task.FromResult(Load(Token, EmailCode, RequestInfo))
    End Function
    Public Function WorkReleaseGraduateAsync(Token As String, EmailCode As Integer, RequestInfo As ITokenizedDebitCardsWorkReleaseGraduateRequest) As Task(Of ITokenizedDebitCardsWorkReleaseGraduateResponse) Implements ITokenizedDebitCards.WorkReleaseGraduateAsync
        Return Task.FromResult(WorkReleaseGraduate(Token, EmailCode, RequestInfo))
    End Function
    Public Function RegisterPerDiemCardAsync(Token As String, EmailCode As Integer, RequestInfo As ITokenizedDebitCardsLoadRequest) As Task(Of ITokenizedDebitCardsActivateAndLoadResponse) Implements ITokenizedDebitCards.RegisterPerDiemCardAsync
        Return Task.FromResult(RegisterPerDiemCard(Token, EmailCode, RequestInfo))
    End Function
    Public Function RegisterDirectDepositCardAsync(Token As String, EmailCode As Integer, RequestInfo As ITokenizedDebitCardsLoadRequest) As Task(Of ITokenizedDebitCardsActivateAndLoadResponse) Implements ITokenizedDebitCards.RegisterDirectDepositCardAsync
        Return Task.FromResult(RegisterDirectDepositCard(Token, EmailCode, RequestInfo))
    End Function
    Public Function SetPINAndLoadAsync(Token As String, EmailCode As Integer, RequestInfo As ITokenizedDebitCardsLoadRequest) As Task(Of ITokenizedDebitCardsActivateAndLoadResponse) Implements ITokenizedDebitCards.SetPINAndLoadAsync
        Return Task.FromResult(SetPINAndLoad(Token, EmailCode, RequestInfo))
    End Function

    ''' <summary>
    ''' Neither library's mock keeps a history to send, so the request's date and time come back
    ''' with success once the card proxy is given.
    ''' </summary>
    Public Function GetTransactionHistory(Token As String, EmailCode As Integer, RequestInfo As ITokenizedDebitCardsGetTransactionHistoryRequest) As ITokenizedDebitCardsGetTransactionHistoryResponse Implements ITokenizedDebitCards.GetTransactionHistory
        If RequestInfo.ProxyCardName Is Nothing OrElse RequestInfo.ProxyCardName = "" Then Throw New Exception("Tokenized debit service; transaction history format is incorrect")
        Return New ITokenizedDebitCardsGetTransactionHistoryResponse With {.HistoryDate = RequestInfo.HistoryDate, .HistoryTime = RequestInfo.HistoryTime, .Success = True, .ErrorMessage = "Success"}
    End Function
    Public Function GetTransactionHistoryAsync(Token As String, EmailCode As Integer, RequestInfo As ITokenizedDebitCardsGetTransactionHistoryRequest) As Task(Of ITokenizedDebitCardsGetTransactionHistoryResponse) Implements ITokenizedDebitCards.GetTransactionHistoryAsync
        Return Task.FromResult(GetTransactionHistory(Token, EmailCode, RequestInfo))
    End Function

    Partial Private Class RapidMockService

        ''' <summary>
        ''' Writes one ledger entry for the card, adds its amount to the stored card (creating the
        ''' card at that amount when it is new), so GetCard finds a card for every proxy in the ledger.
        ''' </summary>
        Private Sub AddLedgerEntry(CardProxy As String, Amount As Long)
            Dim Transaction As New ITokenizedDebitCardsBatchTransaction
            Transaction.Amount = Amount
            Transaction.CardProxyNumber = CardProxy
            Transaction.ReferenceNumber = Transactions.Count + 1
            Transaction.TransactionDate = DateUtcNow()
            Transactions.Add(Transaction)
            Dim Card = GetCard(CardProxy)
            If Card Is Nothing Then
                StoredCards.Add(New CardInfo With {.Balance = Amount, .CardProxy = CardProxy})
            Else
                Card.Balance += Amount
            End If
        End Sub

        ''' <summary>
        ''' Loads only a card already activated or registered; the amount (dollars as text) goes to
        ''' the ledger in cents.
        ''' </summary>
        Public Function Load(RequestInfo As ITokenizedDebitCardsLoadRequest) As ITokenizedDebitCardsActivateAndLoadResponse
            Load = New ITokenizedDebitCardsActivateAndLoadResponse()
            Load.Success = False
            Load.ErrorMessage = "Error loading card for Rapid."
            If Not CardHasBeenLoaded(RequestInfo.ProxyCardName) Then
                Load.ErrorMessage += $" Card {RequestInfo.ProxyCardName} has not been activated and registered."
                Exit Function
            End If
            AddLedgerEntry(RequestInfo.ProxyCardName, CLng(RequestInfo.Amount * 100))
            Load.Success = True
            Load.ErrorMessage = "Success"
        End Function

        ''' <summary>
        ''' Rapid sets no PIN in the mock, so this loads like Load.
        ''' </summary>
        Public Function SetPINAndLoad(RequestInfo As ITokenizedDebitCardsLoadRequest) As ITokenizedDebitCardsActivateAndLoadResponse
            Return Load(RequestInfo)
        End Function

        Public Function RegisterPerDiemCard(RequestInfo As ITokenizedDebitCardsLoadRequest) As ITokenizedDebitCardsActivateAndLoadResponse
            Return Register(RequestInfo, "per diem")
        End Function

        Public Function RegisterDirectDepositCard(RequestInfo As ITokenizedDebitCardsLoadRequest) As ITokenizedDebitCardsActivateAndLoadResponse
            Return Register(RequestInfo, "direct deposit")
        End Function

        ''' <summary>
        ''' A registered card starts at 0 with a zero ledger entry; money arrives through Load or
        ''' SetPINAndLoad. A proxy already in the ledger is refused.
        ''' </summary>
        Private Function Register(RequestInfo As ITokenizedDebitCardsLoadRequest, Kind As String) As ITokenizedDebitCardsActivateAndLoadResponse
            Register = New ITokenizedDebitCardsActivateAndLoadResponse()
            Register.Success = False
            Register.ErrorMessage = $"Error registering {Kind} card for Rapid."
            If CardHasBeenLoaded(RequestInfo.ProxyCardName) Then
                Register.ErrorMessage += $" Card {RequestInfo.ProxyCardName} has already been registered."
                Exit Function
            End If
            AddLedgerEntry(RequestInfo.ProxyCardName, 0)
            Register.Success = True
            Register.ErrorMessage = "Success"
        End Function

        ''' <summary>
        ''' No card is checked or changed. Every request succeeds.
        ''' </summary>
        Public Function WorkReleaseGraduate(RequestInfo As ITokenizedDebitCardsWorkReleaseGraduateRequest) As ITokenizedDebitCardsWorkReleaseGraduateResponse
            Return New ITokenizedDebitCardsWorkReleaseGraduateResponse With {.ErrorMessage = "Success", .Success = True}
        End Function
    End Class

End Class
