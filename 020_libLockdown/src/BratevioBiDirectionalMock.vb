''' <summary>
''' Fakes the two-way resident account service by reading and writing shared collections on the
''' unit-test module instead of calling out. The constructor seeds the resident response collection,
''' and the inquiry and sync methods then serve entities from it. The post methods record each
''' incoming transaction in shared collections and answer success or failure according to one global
''' user option. SynchronizeAccountUpdates also removes entries from the shared updated-resident
''' collection, so the order in which tests mark residents as updated and call this mock decides
''' what each call returns.
''' </summary>
Public Class BratevioBiDirectionalMock
    Inherits TFFileFromString
    Implements IBratevioBiDirectional
    Public Sub New()
        'Make sure the data has been initialized
        If UnitTest.SELROLORUnitTest.SELROLORBratevioResponse.Count = 0 Then
            UnitTest.SELROLORUnitTest.LoadDefaultSELROLORBratevioResponse()
        End If
    End Sub
    Public Function AccountInquiry(AccountInquiryRequest As BratevioBiDirectional.AccountInquiryRequest) As BratevioBiDirectional.AccountInquiryResponse Implements IBratevioBiDirectional.AccountInquiry
        Dim answerback As New BratevioBiDirectional.AccountInquiryResponse

        ' Resident IDs 123, 124 and 125 are looked up with fixed string keys, and any other ID is
        ' passed on as given. All branches reach the same AccountInquiry on the test module and
        ' differ only in how the key is formed.
        If AccountInquiryRequest.ResidentID = 123 Then
            answerback.EntityObject = UnitTest.SELROLORUnitTest.AccountInquiry("123")
        ElseIf AccountInquiryRequest.ResidentID = 124 Then
            answerback.EntityObject = UnitTest.SELROLORUnitTest.AccountInquiry("124")
        ElseIf AccountInquiryRequest.ResidentID = 125 Then
            answerback.EntityObject = UnitTest.SELROLORUnitTest.AccountInquiry("125")
        Else
            answerback.EntityObject = UnitTest.SELROLORUnitTest.AccountInquiry(AccountInquiryRequest.ResidentID)
        End If

        Return answerback
    End Function

    Public Function BeginAccountInquiry(AccountInquiryRequest As BratevioBiDirectional.AccountInquiryRequest, callback As AsyncCallback, asyncState As Object) As IAsyncResult Implements IBratevioBiDirectional.BeginAccountInquiry

    End Function

    Public Function BeginMassPostTransaction(MassPostTransactionRequest As BratevioBiDirectional.MassPostTransactionRequest, callback As AsyncCallback, asyncState As Object) As IAsyncResult Implements IBratevioBiDirectional.BeginMassPostTransaction

    End Function

    Public Function BeginPostTransaction(PostTransactionRequest As BratevioBiDirectional.PostTransactionRequest, callback As AsyncCallback, asyncState As Object) As IAsyncResult Implements IBratevioBiDirectional.BeginPostTransaction

    End Function


    Public Function BeginSynchronizeAccounts(SynchronizeAccountsRequest As BratevioBiDirectional.SynchronizeAccountsRequest, callback As AsyncCallback, asyncState As Object) As IAsyncResult Implements IBratevioBiDirectional.BeginSynchronizeAccounts

    End Function

    Public Function BeginSynchronizeAccountUpdates(SynchronizeAccountUpdatesRequest As BratevioBiDirectional.SynchronizeAccountUpdatesRequest, callback As AsyncCallback, asyncState As Object) As IAsyncResult Implements IBratevioBiDirectional.BeginSynchronizeAccountUpdates

    End Function

    Public Function EndAccountInquiry(asyncResult As IAsyncResult) As BratevioBiDirectional.AccountInquiryResponse Implements IBratevioBiDirectional.EndAccountInquiry

    End Function

    Public Function EndMassPostTransaction(asyncResult As IAsyncResult) As BratevioBiDirectional.MassPostTransactionResponse Implements IBratevioBiDirectional.EndMassPostTransaction

    End Function

    Public Function EndPostTransaction(asyncResult As IAsyncResult) As BratevioBiDirectional.PostTransactionResponse Implements IBratevioBiDirectional.EndPostTransaction

    End Function

    Public Function EndSynchronizeAccounts(asyncResult As IAsyncResult) As BratevioBiDirectional.SynchronizeAccountsResponse Implements IBratevioBiDirectional.EndSynchronizeAccounts

    End Function

    Public Function EndSynchronizeAccountUpdates(asyncResult As IAsyncResult) As BratevioBiDirectional.SynchronizeAccountUpdatesResponse Implements IBratevioBiDirectional.EndSynchronizeAccountUpdates

    End Function

    Public Function MassPostTransaction(MassPostTransactionRequest As BratevioBiDirectional.MassPostTransactionRequest) As BratevioBiDirectional.MassPostTransactionResponse Implements IBratevioBiDirectional.MassPostTransaction
        Dim answerback As New BratevioBiDirectional.MassPostTransactionResponse
        ' The upper bound Length - 1 sizes the response array to the request, so an empty
        ' transaction list gives a zero-length array. If TransactionList is Nothing, reading
        ' Length throws before anything is recorded.
        Dim transactionResponseList(MassPostTransactionRequest.TransactionList.Length - 1) As BratevioBiDirectional.TransactionResponse
        Dim t As Integer = 0
        For Each txn As BratevioBiDirectional.Transaction In MassPostTransactionRequest.TransactionList
            ' Each transaction's code and the full transaction are stored under its LockdownTxnID
            ' before its response is built. They are therefore recorded even when the fail option
            ' makes the response report failure.
            UnitTest.SELROLORUnitTest.SELROLORBratevioPostCodes.Add(txn.LockdownTxnID, txn.TxnCode)
            UnitTest.SELROLORUnitTest.SELROLORBratevioRequest.Add(txn.LockdownTxnID, txn)
            Dim txnresp As New BratevioBiDirectional.TransactionResponse
            ' One global option decides every response in the batch: with it on, all transactions
            ' report Success False. IsDuplicateTransaction is False on both paths.
            If GlobalSettings.UserOptions.SELROLORTestingFailTransactions Then
                txnresp.Success = False
                txnresp.IsDuplicateTransaction = False
            Else
                txnresp.Success = True
                txnresp.IsDuplicateTransaction = False
            End If
            txnresp.LockdownTxnID = txn.LockdownTxnID

            ' t moves in step with the For Each, so response i answers transaction i. For three
            ' transactions t takes 0, 1 and 2 and ends at 3.
            transactionResponseList(t) = txnresp
            t = t + 1
        Next
        answerback.TransactionResponseList = transactionResponseList
        Return answerback
    End Function

    Public Function PostTransaction(PostTransactionRequest As BratevioBiDirectional.PostTransactionRequest) As BratevioBiDirectional.PostTransactionResponse Implements IBratevioBiDirectional.PostTransaction
        Dim answerback As New BratevioBiDirectional.PostTransactionResponse
        Dim transactionResponse As New BratevioBiDirectional.TransactionResponse
        ' Only the transaction is recorded here. Unlike MassPostTransaction, no code goes into the
        ' post-code collection.
        UnitTest.SELROLORUnitTest.SELROLORBratevioRequest.Add(PostTransactionRequest.Transaction.LockdownTxnID,
                                                      PostTransactionRequest.Transaction)

        ' The response object is attached first and then filled through answerback, so both names
        ' refer to the same instance.
        answerback.TransactionResponse = transactionResponse
        If GlobalSettings.UserOptions.SELROLORTestingFailTransactions Then
            answerback.TransactionResponse.Success = False
            answerback.TransactionResponse.IsDuplicateTransaction = False
        Else
            answerback.TransactionResponse.Success = True
            answerback.TransactionResponse.IsDuplicateTransaction = False
        End If
        ' Echoing LockdownTxnID lets the caller match the reply to its request.
        answerback.TransactionResponse.LockdownTxnID = PostTransactionRequest.Transaction.LockdownTxnID
        Return answerback

    End Function


    Public Function SynchronizeAccounts(SynchronizeAccountsRequest As BratevioBiDirectional.SynchronizeAccountsRequest) As BratevioBiDirectional.SynchronizeAccountsResponse Implements IBratevioBiDirectional.SynchronizeAccounts
        Dim answerback As New BratevioBiDirectional.SynchronizeAccountsResponse
        Dim returnAccounts As New List(Of BratevioBiDirectional.EntityObject)
        'Return all the inmates in the SELROLORBratevioResponse  collection 
        For Each inmateIDKey As String In UnitTest.SELROLORUnitTest.SELROLORBratevioResponse.Keys

            returnAccounts.Add(UnitTest.SELROLORUnitTest.SELROLORBratevioResponse(inmateIDKey))
        Next
        ' The request is never read. With an empty response collection the result is a zero-length
        ' array, and otherwise it follows the order in which the keys enumerate.
        answerback.EntityObjectList = returnAccounts.ToArray
        Return answerback
    End Function

    Public Function SynchronizeAccountUpdates(SynchronizeAccountUpdatesRequest As BratevioBiDirectional.SynchronizeAccountUpdatesRequest) As BratevioBiDirectional.SynchronizeAccountUpdatesResponse Implements IBratevioBiDirectional.SynchronizeAccountUpdates
        Dim answerback As New BratevioBiDirectional.SynchronizeAccountUpdatesResponse
        Dim returnAccounts As New List(Of BratevioBiDirectional.EntityObject)

        ' The date is compared for equality, not as a range. Any SinceDate other than exactly
        ' 1/1/1900, earlier or later, takes the updates-only branch.
        If SynchronizeAccountUpdatesRequest.SinceDate = #1/1/1900# Then
            'If since date is 1/1/1900 (never set), then send all of the bratevioResponse 
            For Each inmateIDKey As String In UnitTest.SELROLORUnitTest.SELROLORBratevioResponse.Keys
                returnAccounts.Add(UnitTest.SELROLORUnitTest.SELROLORBratevioResponse(inmateIDKey))
            Next
        Else
            ' Matching entries are removed from the updated-resident collection as they are
            ' returned, so each update is delivered once. Example: with 123 and 124 loaded and
            ' only 124 marked, the first call returns 124 and the next returns an empty array
            ' until 124 is marked again. Membership is checked by entity, not by key, and the
            ' 1/1/1900 branch leaves that collection untouched.
            For Each inmateIDKey As String In UnitTest.SELROLORUnitTest.SELROLORBratevioResponse.Keys
                'if the inmate is contained in the updated resident collection then use it, otherwise we have no updates
                If UnitTest.SELROLORUnitTest.SELROLORBratevioResidentUpdated.Contains(UnitTest.SELROLORUnitTest.SELROLORBratevioResponse(inmateIDKey)) Then
                    returnAccounts.Add(UnitTest.SELROLORUnitTest.SELROLORBratevioResponse(inmateIDKey))
                    UnitTest.SELROLORUnitTest.SELROLORBratevioResidentUpdated.Remove(UnitTest.SELROLORUnitTest.SELROLORBratevioResponse(inmateIDKey))
                End If
            Next
        End If
        answerback.EntityObjectList = returnAccounts.ToArray
        Return answerback
    End Function


End Class
