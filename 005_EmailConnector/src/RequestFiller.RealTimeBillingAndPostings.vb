' Handles request tokens for resident money operations: refunds of timed-pass purchases, real-time
' bills and credits against a configured fund, a report of spendable resident balances, and
' lookups of postings with their invoice types. Each Process method reads positional values from
' sTokens, queries through the DBFind methods of list classes, and returns a semicolon-delimited
' string or the output of SerializeBase64. The billing methods enlist in the shared
' Globals.GlobalSettings.Database transaction with JoinTransaction and end with a commit or a
' rollback. Repeated requests are found by looking up transactions by GUID reference, so a repeat
' reports success instead of posting again.
Imports clDatabase
Imports libLockdown
Imports System.Text

Partial Public Class RequestFiller

    ''' <summary>
    ''' Refunds a timed-pass bill for the resident whose ResidentIDString is sTokens(4), crediting
    ''' the amount in sTokens(5). sTokens(6) is the refund GUID and sTokens(7) is the GUID of the
    ''' original bill. Returns the integer result code and a semicolon, followed by the refund
    ''' transaction's GUIDReference when that transaction can be loaded.
    ''' </summary>
    Private Function ProcessGoldPassRefund(ByVal sTokens() As String)
        Dim resultCodes As GoldPassBillResultCodes
        resultCodes = GoldPassBillResultCodes.Failure

        ' The timed product fund must be configured; without it the method throws before any
        ' resident or transaction is read.
        Dim timedFund As FinancialEntity = Globals.GlobalSettings.SiteFunds.Find(CLng(Globals.GlobalSettings.UserOptions.TimedProductFundID("")))

        If timedFund Is Nothing Then
            Throw New Exception("No Timed Product Fund Specified")
        End If

        Dim MyEntities As New FinancialEntityList
        ' A resident that is not found is an exception rather than a result code. Only the first
        ' match is used.
        MyEntities.DBFind(True, FinancialEntityList.DBFindEnum.ResidentIDString, CType(sTokens(4), Object))
        If MyEntities.Count = 0 Then
            Throw New Exception("Could not find resident with ID " & sTokens(4))
        End If
        Dim cResident As FinancialEntity = MyEntities(0)

        Dim guidPosting As Guid = Guid.Empty
        Dim guidInvoice As Guid = Guid.Empty

        '6th index is gold pass guid.
        If (sTokens.Length > 6) Then
            ' A malformed refund GUID is logged and leaves guidPosting empty. The duplicate-refund
            ' check below is then skipped rather than aborting the request.
            Try
                guidPosting = New Guid(sTokens(6))
            Catch ex As Exception
                EventLogEntry(Me.GetType(), "Failed to parse gold pass refund guid: " & sTokens(6), EventLogType.Error)
            End Try
        End If

        '7th index is gold pass bill guid.
        If (sTokens.Length > 7) Then
            Try
                ' A malformed or missing bill GUID leaves guidInvoice empty. This leads to the
                ' branch that logs the bill as not found and returns Failure.
                guidInvoice = New Guid(sTokens(7))
            Catch ex As Exception
                EventLogEntry(Me.GetType(), "Failed to parse gold pass bill guid: " & sTokens(7), EventLogType.Error)
            End Try
        End If

        Dim featureEnabled As Boolean = False

        Dim refundGuidString As String = String.Empty
        ' The "N" format gives 32 hex digits with no hyphens. The same string is searched here and
        ' is passed to BillCredit as the refund's reference, so the two stay consistent.
        If guidPosting <> Guid.Empty Then
            refundGuidString = guidPosting.ToString("N")
        End If

        Dim billGuidString As String = String.Empty
        If guidInvoice <> Guid.Empty Then
            billGuidString = guidInvoice.ToString("N")
        End If

        ' refundID is set either from an existing refund or from BillCredit. It is read again at
        ' the end to load the refund transaction whose GUIDReference is returned.
        Dim refundID As Integer

        'check refund list to see if refund already exists, if it does, just return success.
        If refundGuidString IsNot Nothing AndAlso refundGuidString.Length > 0 Then
            Dim refundList As New TransactionList
            ' If a transaction already carries this refund GUID, the refund was posted earlier.
            ' The request then succeeds without crediting again, so resending the same refund is
            ' harmless.
            refundList.DBFind(True, TransactionList.DBFindEnum.TransactionByGUIDReference, refundGuidString)
            If refundList.Count > 0 Then
                refundID = refundList(0).TransactionID()
                ' Here featureEnabled means "the refund already exists", and it makes the code
                ' skip the billing branch.
                featureEnabled = True
            End If
        End If

        Dim billTransaction As Transaction
        If featureEnabled = True Then
            'If record exists already, set result to success.
            resultCodes = GoldPassBillResultCodes.Success
        Else
            ' ok, now refund bill
            If billGuidString IsNot Nothing AndAlso billGuidString.Length > 0 Then
                Dim billList As TransactionList
                billList = New TransactionList
                billList.DBFind(True, TransactionList.DBFindEnum.TransactionByGUIDReference, billGuidString)
                ' billTransaction stays Nothing when no bill matches the GUID, and that case goes
                ' to the not-found log.
                If billList.Count > 0 Then billTransaction = billList.Item(0)

                If IsNothing(billTransaction) = False Then
                    Try
                        ' Every path after this point ends in CommitTransaction or
                        ' RollbackTransaction on the shared database transaction.
                        Globals.GlobalSettings.Database.JoinTransaction()
                        ' The refund GUID is stored as the credit's reference, which lets a later
                        ' request with the same sTokens(6) take the existing-refund path above.
                        ' sTokens(5) must convert to Long; a failure is handled by the generic
                        ' Catch, which rolls back.
                        refundID = CInt(billTransaction.BillCredit(billTransaction, Nothing, CLng(sTokens(5)), -1, "Automatic Refund of Time Pass Purchase for Transaction " & billTransaction.TransactionID, 0, Date.Now, Date.Now, refundGuidString, False, True))

                        If refundID > 0 Then
                            'setup interface transaction detail
                            Dim fiCredit As New FinancialInterface
                            fiCredit.TransactionID = refundID
                            fiCredit.EntityID = cResident.EntityID
                            fiCredit.Type = FinancialInterface.FinancialInterfaceTypes.GoldPassRefundConfirmation
                            ' The confirmation record is inserted before the commit, so the credit
                            ' and its record are committed together.
                            fiCredit.DBNew(Nothing)
                            resultCodes = GoldPassBillResultCodes.Success
                            Globals.GlobalSettings.Database.CommitTransaction()
                        Else
                            EventLogEntry(Me.GetType(), "Gold Pass Refund TransID was zero.  Not creating financial interface. GoldPass ID is " & guidPosting.ToString, EventLogType.Warning)
                            ' When the returned ID is not positive, the work is rolled back and no
                            ' confirmation record is kept.
                            Globals.GlobalSettings.Database.RollbackTransaction()
                            resultCodes = GoldPassBillResultCodes.Failure
                        End If

                    Catch nsfe As NSFException
                        ' On NSFException, the transaction is committed and InsufficientBalance is
                        ' returned. No confirmation record is created on this path.
                        Globals.GlobalSettings.Database.CommitTransaction()
                        resultCodes = GoldPassBillResultCodes.InsufficientBalance
                    Catch ex As Exception
                        Globals.GlobalSettings.Database.RollbackTransaction()
                        EventLogEntry(Me.GetType(), "Failed to refund Timed Purchase GUID: " & guidPosting.ToString() & vbCrLf & ex.Message, EventLogType.Error)
                        resultCodes = GoldPassBillResultCodes.Failure
                    End Try
                Else
                    EventLogEntry(Me.GetType(), "Failed to find gold pass bill: " & sTokens(7), EventLogType.Error)
                    resultCodes = GoldPassBillResultCodes.Failure
                End If
            Else
                ' This is reached when no usable bill GUID was supplied. The length check avoids
                ' indexing past the end when fewer than eight tokens arrive.
                EventLogEntry(Me.GetType(), "Failed to find gold pass bill: " & If(sTokens.Length > 7, sTokens(7), String.Empty), EventLogType.Error)
                resultCodes = GoldPassBillResultCodes.Failure
            End If

        End If

        Dim refundedTransaction As Transaction
        Dim transList As New TransactionList
        ' This runs for both new and already-existing refunds, reloading the refund by ID so its
        ' stored GUIDReference can be returned.
        If resultCodes = GoldPassBillResultCodes.Success Then
            transList.DBFind(True, TransactionList.DBFindEnum.TransactionByID, refundID)
            If transList.Count > 0 Then
                refundedTransaction = transList.Item(0)
            End If
        End If

        Dim strReturn As String = ""
        ' For example, a success produces the code, then ";", then the reference. Any other
        ' outcome produces only the code and ";".
        strReturn = CStr(resultCodes) & ";"
        If refundedTransaction IsNot Nothing Then
            strReturn = strReturn & refundedTransaction.GUIDReference
        End If

        Return strReturn

    End Function

    ''' <summary>
    ''' Reports the balance each active resident can spend: the resident balance account's balance
    ''' minus the real-time fund's minimum discretionary balance, floored at zero. sTokens is not
    ''' read.
    ''' </summary>
    Private Function ProcessGetAllActiveResidentBalances(ByVal sTokens() As String) As String

        Dim AccountsList As New AccountList
        Dim ResidentsList As New FinancialEntityList
        Dim sb As New StringBuilder
        ResidentsList.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)
        ' Loads the resident balance liability accounts of all active residents in one query,
        ' using the ID list built from ResidentsList.
        AccountsList.DBFind(True, AccountList.DBFindEnum.AllByEntityListAndNumber, ResidentsList.BuildEntityIDListString, CType(AccountList.AccountType.LIAB_RESIDENT_BALANCES, AccountList.AccountType), False, Nothing)
        Dim AccountResident As FinancialEntity
        Dim discretionaryAmount As Integer = 0

        ' The discretionary amount is subtracted only when the real-time feature is enabled and
        ' its fund is found. Otherwise it stays 0 and full balances are reported.
        If Globals.GlobalSettings.UserOptions.CalrevelRealTimeEnabled("") = True Then
            Dim billingFund As FinancialEntity = Globals.GlobalSettings.SiteFunds.Find(CLng(Globals.GlobalSettings.UserOptions.CalrevelRealTimeFundID("")))
            If billingFund IsNot Nothing Then
                discretionaryAmount = billingFund.MinDiscretionaryBalance
            End If
        End If

        sb.Append("[")
        If AccountsList.Count > 0 Then
            For Each oAccount As Account In AccountsList
                AccountResident = ResidentsList.Find(oAccount.EntityID)
                sb.Append("{")
                sb.Append("ResidentID: ")
                sb.Append(AccountResident.ResidentIDString)
                sb.Append(",")
                sb.Append("Balance: ")
                ' With a discretionary amount of 1000, a balance of 5000 is reported as 4000 and a
                ' balance of 800 is reported as 0.
                If oAccount.Balance - discretionaryAmount >= 0 Then
                    sb.Append(oAccount.Balance - discretionaryAmount)
                Else
                    sb.Append(0)
                End If
                sb.Append("}")
                sb.Append(",")
            Next

            ' Drops the trailing comma left by the loop. The step runs only when there was at
            ' least one account, so an empty result is "[]".
            sb.Remove(sb.Length - 1, 1)
        End If

        ' The output looks like [{ResidentID: X,Balance: 4000},{...}]. Keys and values are not
        ' quoted.
        sb.Append("]")

        Dim sbReturn As New StringBuilder
        sbReturn.Append(SerializeBase64(sb.ToString()))

        Return sbReturn.ToString()

    End Function

    ''' <summary>
    ''' Posts a real-time bill or credit. sTokens(4) is the resident GUID, (5) the amount, (6) the
    ''' text passed to billing, (7) True for a bill and False for a credit, (8) the caller's
    ''' transaction ID used in messages, (9) the transaction GUID, and (10) the interface reference
    ''' ID. Returns the code, the message and sTokens(9), joined by semicolons.
    ''' </summary>
    Private Function ProcessCalrevelRealTimeBill(ByVal sTokens() As String) As String

        Dim failureCode As CalrevelRealTimeResultCodes
        ' Starts as SYSTEM_ERROR, so any path that does not set a code reports a system error.
        failureCode = CalrevelRealTimeResultCodes.SYSTEM_ERROR


        Dim residentEntityList As New FinancialEntityList
        Dim tmpInterface As FinancialInterface
        Dim tmpInterfaceTran As InterfaceTransactionDetail
        Dim transList As New TransactionList
        Dim residentEntity As FinancialEntity
        Dim residentBillBalance As Integer = 0
        Dim fundBillBalance As Integer = 0
        Dim billTransactionID As Long = 0
        Dim failureMessage As String = String.Empty
        Dim discretionaryAmount As Integer = 0

        Dim billingFund As FinancialEntity = Globals.GlobalSettings.SiteFunds.Find(CLng(Globals.GlobalSettings.UserOptions.CalrevelRealTimeFundID("")))

        ' The transaction is joined outside the Try. The Catch rolls back, and CommitTransaction
        ' is called after the Try in every case.
        Globals.GlobalSettings.Database.JoinTransaction()
        Try
            If Globals.GlobalSettings.UserOptions.CalrevelRealTimeEnabled("") = True Then
                If billingFund IsNot Nothing Then

                    discretionaryAmount = billingFund.MinDiscretionaryBalance

                    residentEntityList.DBFind(True, FinancialEntityList.DBFindEnum.ByGUID, sTokens(4))

                    If residentEntityList.Count > 0 Then
                        residentEntity = residentEntityList(0)

                        ' Only bills are refused for inactive residents; credits are still
                        ' processed for them.
                        If CBool(sTokens(7)) = True AndAlso residentEntity.IsActive = False Then

                            failureCode = CalrevelRealTimeResultCodes.TRANSACTION_DECLINED
                            failureMessage = "Account for Offender: " & residentEntity.ResidentIDString & " is no longer open."
                            EventLogEntry(Me.GetType(), "Calrevel Real Time Interface Error: Could not process transaction with Calrevel TransactionID: " & sTokens(8) & _
                                                        " because the Resident: " & residentEntity.ResidentIDString & " is not open.", EventLogType.Error)
                        Else
                            'check to make sure that there is not already finacial interface detail for the TransactionGUID sent. Make sure that the return success gets sent if it already exists.
                            transList.DBFind(True, TransactionList.DBFindEnum.TransactionByGUIDReference, sTokens(9))

                            ' When a transaction already has the GUID in sTokens(9), the request
                            ' is treated as a repeat and reports SUCCESS without posting.
                            If transList.Count = 0 Then
                                If CBool(sTokens(7)) = True Then
                                    residentBillBalance = residentEntity.GetPrimaryAccountBalance

                                    ' With a balance of 3000 and a discretionary amount of 500, an
                                    ' amount of 2500 is billed (2500 >= 2500), while 2600 returns
                                    ' INSUFFICIENT_FUNDS.
                                    If residentBillBalance - discretionaryAmount >= CDbl(sTokens(5)) Then
                                        ' sTokens(9) becomes the bill's GUID reference, which is
                                        ' what the repeat check above searches for.
                                        billTransactionID = residentEntity.BillInternal(Nothing, billingFund, CLng(sTokens(5)), sTokens(6), Transaction.BillTypeEnum.CalrevelRealTime, Globals.GlobalSettings.CashDrawer.BankAccountID, Nothing, Date.Now, Date.Now, sTokens(9), 0, 0, 0, True, 0, False, False, Nothing, 0)

                                        If billTransactionID > 0 Then
                                            'setup interface transaction detail
                                            tmpInterface = New FinancialInterface
                                            ' New Guid throws on a malformed sTokens(9). The outer
                                            ' Catch then rolls back and returns SYSTEM_ERROR.
                                            tmpInterface.Guid = New Guid(sTokens(9))
                                            tmpInterface.Type = FinancialInterface.FinancialInterfaceTypes.CalrevelRealTimeConfirmation
                                            tmpInterface.DateCreated = DateNow()
                                            tmpInterface.IsComplete = False
                                            tmpInterface.TransactionID = billTransactionID
                                            tmpInterface.EntityID = residentEntity.EntityID
                                            tmpInterface.FacilityID = Globals.GlobalSettings.CurrentFacility.FacilityID

                                            'create interface tranaction detail
                                            tmpInterface.DBNew(Nothing)

                                            'setup interface transaction detail
                                            tmpInterfaceTran = New InterfaceTransactionDetail
                                            tmpInterfaceTran.TransactionID = billTransactionID
                                            ' Records the reference from sTokens(10) against the
                                            ' bill. A later credit with the same reference finds
                                            ' this bill through ByInterfaceTransIDAndCode.
                                            tmpInterfaceTran.InterfaceTransactionID = sTokens(10)
                                            tmpInterfaceTran.InterfaceCode = InterfaceTransactionDetail.InterfaceCodes.CalrevelRealTimeReferenceID

                                            'create interface tranaction detail
                                            tmpInterfaceTran.DBNew(Nothing)

                                            failureCode = CalrevelRealTimeResultCodes.SUCCESS
                                        Else
                                            failureCode = CalrevelRealTimeResultCodes.SYSTEM_ERROR
                                            EventLogEntry(Me.GetType(), "Calrevel Real Time internal billing error. Transaction ID returned was zero.  No interface transaction detail was created.", EventLogType.Error)
                                        End If
                                    Else
                                        failureCode = CalrevelRealTimeResultCodes.INSUFFICIENT_FUNDS
                                        failureMessage = "Offender: " & residentEntity.ResidentIDString & " had insufficient funds for transaction with calrevel transaction ID: " & sTokens(8)
                                        EventLogEntry(Me.GetType(), "Calrevel Real Time Interface Error: Resident: " & residentEntity.ResidentIDString & " did not have sufficient funds for bill with CalrevelTransactionID: " & sTokens(8), EventLogType.Error)
                                    End If
                                Else
                                    ' For a credit, the fund's own balance must cover the amount
                                    ' unless the fund allows a negative balance.
                                    fundBillBalance = billingFund.GetPrimaryAccountBalance

                                    If billingFund.AllowNegativeBalance OrElse fundBillBalance >= CDbl(sTokens(5)) Then
                                        Dim ifList As New InterfaceTransactionDetailList
                                        ' Finds the original bill through the reference recorded
                                        ' when it was posted, then loads those transactions so the
                                        ' credit can be applied to the first one.
                                        ifList.DBFind(True, InterfaceTransactionDetailList.DBFindEnum.ByInterfaceTransIDAndCode, sTokens(10), InterfaceTransactionDetail.InterfaceCodes.CalrevelRealTimeReferenceID)
                                        transList.DBFind(True, TransactionList.DBFindEnum.TransactionIDInList, ifList.BuildTransIDList())
                                        Try
                                            With transList.Item(0)
                                                ' Any exception raised while locating or crediting
                                                ' the bill is reported as TRANSACTION_DECLINED with
                                                ' the over-refund message, instead of reaching the
                                                ' outer Catch.
                                                billTransactionID = .BillCredit(CType(transList.Item(0), Transaction), Nothing, CLng(sTokens(5)), 0, sTokens(6), 0, Date.Now, Date.Now, sTokens(9), True, True)
                                            End With
                                        Catch ex As Exception
                                            'Could not bill the account and not enough funds were available
                                            failureCode = CalrevelRealTimeResultCodes.TRANSACTION_DECLINED
                                            failureMessage = "Refund for commissary order is greater than the remaining charges for that order that have not been refunded."
                                            EventLogEntry(Me.GetType(), "Calrevel Real Time Interface Error: Could not process refund with Calrevel TransactionID: " & sTokens(8) & _
                                                          " because the remaining amount not refunded for the commissary order is greater than the refund transaction amount.", EventLogType.Error)
                                        End Try

                                        ' A credit gets a FinancialInterface record but no
                                        ' InterfaceTransactionDetail, unlike a bill.
                                        If billTransactionID > 0 And (failureCode <> CalrevelRealTimeResultCodes.TRANSACTION_DECLINED) Then
                                            'setup interface transaction detail
                                            tmpInterface = New FinancialInterface
                                            tmpInterface.Guid = New Guid(sTokens(9))
                                            tmpInterface.Type = FinancialInterface.FinancialInterfaceTypes.CalrevelRealTimeConfirmation
                                            tmpInterface.DateCreated = DateNow()
                                            tmpInterface.IsComplete = False
                                            tmpInterface.TransactionID = billTransactionID
                                            tmpInterface.EntityID = residentEntity.EntityID
                                            tmpInterface.FacilityID = Globals.GlobalSettings.CurrentFacility.FacilityID

                                            'create interface tranaction detail
                                            tmpInterface.DBNew(Nothing)
                                            failureCode = CalrevelRealTimeResultCodes.SUCCESS
                                        ElseIf failureCode <> CalrevelRealTimeResultCodes.TRANSACTION_DECLINED Then
                                            failureCode = CalrevelRealTimeResultCodes.SYSTEM_ERROR
                                            EventLogEntry(Me.GetType(), "Calrevel Real Time internal billing error. Transaction ID returned was zero.  No financial interface was created.", EventLogType.Error)
                                        End If
                                    Else
                                        failureCode = CalrevelRealTimeResultCodes.TRANSACTION_DECLINED
                                        failureMessage = "Refund for commissary order is greater than the remaining charges for that order that have not been refunded."
                                        EventLogEntry(Me.GetType(), "Calrevel Real Time Interface Error: Could not process refund with Calrevel TransactionID: " & sTokens(8) & _
                                                      " because the remaining amount not refunded for the commissary order is greater than the refund transaction amount.", EventLogType.Error)
                                    End If
                                End If
                            Else
                                ' A repeat post still returns SUCCESS, but its message says the
                                ' transaction was already posted.
                                failureCode = CalrevelRealTimeResultCodes.SUCCESS
                                failureMessage = "An attempt was made to re-post a transaction with the CalrevelTransactionID: """ & sTokens(8) & """ that has already successfully been posted."
                                EventLogEntry(Me.GetType(), "Calrevel Real Time Interface: A transaction with Calrevel TransactionID: " & sTokens(8) & " has already been successfully made.", EventLogType.Information)
                            End If
                        End If
                    Else
                        failureCode = CalrevelRealTimeResultCodes.OFFENDER_NOT_FOUND
                        EventLogEntry(Me.GetType(), "Calrevel Real Time Interface Error: Could not find resident with GUID: " & sTokens(4), EventLogType.Error)
                    End If
                Else
                    failureCode = CalrevelRealTimeResultCodes.SYSTEM_ERROR
                    EventLogEntry(Me.GetType(), "Calrevel Real Time Interface Error: Calrevel Real Time fund was not set.", EventLogType.Error)
                End If
            Else
                failureCode = CalrevelRealTimeResultCodes.TRANSACTION_DECLINED
                failureMessage = "Calrevel Real Time transactions are not enabled."
                EventLogEntry(Me.GetType(), "Calrevel Real Time Interface Error: Received transaction but Calrevel Real Time interface was not enabled.", EventLogType.Warning)
            End If
        Catch ex As Exception
            Globals.GlobalSettings.Database.RollbackTransaction()
            failureCode = CalrevelRealTimeResultCodes.SYSTEM_ERROR
            EventLogEntry(Me.GetType(), "Calrevel Real Time Interface Error: " & vbNewLine & ex.ToString(), EventLogType.Error)
        End Try

        Globals.GlobalSettings.Database.CommitTransaction()

        ' For example, a first-time success returns the code, ";", an empty message, ";", and the
        ' transaction GUID.
        Return CInt(failureCode) & ";" & failureMessage & ";" & sTokens(9)

    End Function

    ''' <summary>
    ''' Returns "True" or "False", depending on whether a transaction with GUID reference sTokens(4)
    ''' exists. Any exception during the lookup gives "False".
    ''' </summary>
    Private Function ProcessGetCalrevelRealTimeSuccess(ByVal sTokens() As String) As String

        Dim success As Boolean = False

        'check to make sure that there is not already finacial interface detail for the TransactionGUID sent. Make sure that the return success gets sent if it already exists.
        Dim transList As New TransactionList
        Try
            transList.DBFind(True, TransactionList.DBFindEnum.TransactionByGUIDReference, sTokens(4))

            If transList.Count > 0 Then
                success = True
            Else
                success = False
            End If
        Catch ex As Exception
            success = False
        End Try

        Return CStr(success)
    End Function

    ''' <summary>
    ''' Loads postings by the GUID in sTokens(4), picks an invoice query from the order type in
    ''' sTokens(5), and returns a "Postings" DataSet passed through SerializeBase64.
    ''' </summary>
    Private Function ProcessGetPostingByGUID(ByVal sTokens() As String) As String
        Dim selectedPosting As Posting
        Dim selectedInvoice As Invoice
        Dim spresult As String

        'Get Posting List
        Dim postings As New PostingList
        postings.DBFind(True, PostingList.DBFindEnum.ByGuid, CType(sTokens(4), Object), Posting.Types.All)

        Dim invoices As New InvoiceList
        Dim orderType As OrderTypeEnum = CType(CInt(sTokens(5)), OrderTypeEnum)
        ' If the order type matches no Case, invoices is never loaded, so the InvoiceNumber and
        ' InvoiceType columns stay empty.
        Select Case orderType
            Case OrderTypeEnum.CollectCommissary
                invoices.DBFind(InvoiceList.DBFindEnum.AllowancesByPostingIDList, postings.BuildList(PostingList.ListTypeEnum.PostingID))
            Case OrderTypeEnum.CollectCommissaryPack
                invoices.DBFind(InvoiceList.DBFindEnum.WebOrdersByPostingIDList, postings.BuildList(PostingList.ListTypeEnum.PostingID))
            Case OrderTypeEnum.CollectCommissaryCredit
                invoices.DBFind(InvoiceList.DBFindEnum.AllowanceAndWebPackCreditsByPostingIDList, postings.BuildList(PostingList.ListTypeEnum.PostingID))
        End Select

        Dim invoicedetails As New InvoiceDetailList
        ' Details for every matched invoice are loaded once and then filtered per posting in the
        ' loop, avoiding one query per invoice.
        invoicedetails.DBFind(True, InvoiceDetailList.DBFindEnum.ByInvoiceIDList, invoices.BuildInvoiceIDList)

        Dim processOrders As New DataSet
        processOrders.Tables.Add(New DataTable("Postings"))
        processOrders.Tables("Postings").Columns.Add("PostingID")
        processOrders.Tables("Postings").Columns.Add("GUIDRef")
        processOrders.Tables("Postings").Columns.Add("DateStarted")
        processOrders.Tables("Postings").Columns.Add("DateComplete")
        processOrders.Tables("Postings").Columns.Add("Status")
        processOrders.Tables("Postings").Columns.Add("PostingType")
        processOrders.Tables("Postings").Columns.Add("InvoiceNumber")
        processOrders.Tables("Postings").Columns.Add("InvoiceType")

        For Each selectedPosting In postings
            Dim aRow As DataRow
            aRow = processOrders.Tables("Postings").NewRow
            aRow("PostingID") = selectedPosting.PostingID
            aRow("GUIDRef") = selectedPosting.GuidRef.ToString("D")
            ' Dates are converted to UTC and written with the default ToString format, so the text
            ' depends on the server's current culture.
            aRow("DateStarted") = selectedPosting.DateStarted.ToUniversalTime.ToString
            aRow("DateComplete") = selectedPosting.DateComplete.ToUniversalTime.ToString
            aRow("Status") = CInt(selectedPosting.Status)
            aRow("PostingType") = CInt(selectedPosting.Type)

            ' Only one invoice is attached per posting. Postings without an invoice are still
            ' returned, with empty invoice columns.
            selectedInvoice = invoices.Find(InvoiceList.FindTypeEnum.ByPostingID, selectedPosting.PostingID)
            If Not IsNothing(selectedInvoice) Then
                aRow("InvoiceNumber") = selectedInvoice.Reference
                If Not selectedInvoice.IsCredit Then
                    ' ActivateFilter narrows the same detail list to this invoice, so Count and
                    ' item 0 below refer only to its lines.
                    invoicedetails.ActivateFilter("InvoiceID = " & selectedInvoice.InvoiceID, "", DataViewRowState.CurrentRows)
                    If invoicedetails.Count > 0 Then
                        ' The first detail line decides between WebOrder and Commissary. An
                        ' invoice with no detail lines leaves InvoiceType empty.
                        If invoicedetails(0).IsWebOrder Then
                            aRow("InvoiceType") = CInt(Invoice.InvoiceTypeEnum.WebOrder)
                        Else
                            aRow("InvoiceType") = CInt(Invoice.InvoiceTypeEnum.Commissary)
                        End If
                    End If
                Else
                    aRow("InvoiceType") = CInt(Invoice.InvoiceTypeEnum.Credit)
                End If
            End If
            processOrders.Tables("Postings").Rows.Add(aRow)
        Next

        spresult = SerializeBase64(processOrders)
        Return spresult
    End Function
    ''' <summary>
    ''' Same output as ProcessGetPostingByGUID, but it selects postings whose collection started
    ''' between the dates in sTokens(5) and sTokens(6), and it filters invoices by sTokens(7).
    ''' </summary>
    Private Function ProcessGetPostingsByGUIDList(ByVal sTokens() As String) As String
        Dim selectedPosting As Posting
        Dim selectedInvoice As Invoice
        Dim processOrders As DataSet
        Dim spresult As String
        ' CDate and Date.Parse both read the text using the current culture, so the caller's date
        ' format must match the server's.
        Dim dtFromDate As Date = CDate(sTokens(5))
        Dim dtToDate As Date = Date.Parse(sTokens(6))

        'Get Posting List
        Dim postings As New PostingList
        postings.DBFind2(True, PostingList.DBFindEnum.CollectStartedBetween, CType(sTokens(4), Object), dtFromDate, dtToDate)

        Dim invoices As New InvoiceList
        Dim filterType As OrderFilterTypeEnum = CType(CInt(sTokens(7)), OrderFilterTypeEnum)
        ' OrderFilterTypeEnum.All loads allowance orders, web pack orders and credits. A filter
        ' value with no matching Case leaves invoices unloaded.
        Select Case filterType
            Case OrderFilterTypeEnum.All
                invoices.DBFind(InvoiceList.DBFindEnum.AllowanceAndWebPackOrdersAndCreditsByPostingIDList, postings.BuildList(PostingList.ListTypeEnum.PostingID))
            Case OrderFilterTypeEnum.Allowance
                invoices.DBFind(InvoiceList.DBFindEnum.AllowancesByPostingIDList, postings.BuildList(PostingList.ListTypeEnum.PostingID))
            Case OrderFilterTypeEnum.Family_Web_Packs
                invoices.DBFind(InvoiceList.DBFindEnum.WebOrdersByPostingIDList, postings.BuildList(PostingList.ListTypeEnum.PostingID))
            Case OrderFilterTypeEnum.Credits
                invoices.DBFind(InvoiceList.DBFindEnum.AllowanceAndWebPackCreditsByPostingIDList, postings.BuildList(PostingList.ListTypeEnum.PostingID))
        End Select

        Dim invoicedetails As New InvoiceDetailList
        invoicedetails.DBFind(True, InvoiceDetailList.DBFindEnum.ByInvoiceIDList, invoices.BuildInvoiceIDList)

        processOrders = New DataSet
        processOrders.Tables.Add(New DataTable("Postings"))
        processOrders.Tables("Postings").Columns.Add("PostingID")
        processOrders.Tables("Postings").Columns.Add("GUIDRef")
        processOrders.Tables("Postings").Columns.Add("DateStarted")
        processOrders.Tables("Postings").Columns.Add("DateComplete")
        processOrders.Tables("Postings").Columns.Add("Status")
        processOrders.Tables("Postings").Columns.Add("PostingType")
        processOrders.Tables("Postings").Columns.Add("InvoiceNumber")
        processOrders.Tables("Postings").Columns.Add("InvoiceType")

        ' The row-building is identical to ProcessGetPostingByGUID, so a change to the columns or
        ' the InvoiceType rules must be made in both methods.
        For Each selectedPosting In postings
            Dim aRow As DataRow
            aRow = processOrders.Tables("Postings").NewRow
            aRow("PostingID") = selectedPosting.PostingID
            aRow("GUIDRef") = selectedPosting.GuidRef.ToString("D")
            aRow("DateStarted") = selectedPosting.DateStarted.ToUniversalTime.ToString
            aRow("DateComplete") = selectedPosting.DateComplete.ToUniversalTime.ToString
            aRow("Status") = CInt(selectedPosting.Status)
            aRow("PostingType") = CInt(selectedPosting.Type)

            selectedInvoice = invoices.Find(InvoiceList.FindTypeEnum.ByPostingID, selectedPosting.PostingID)
            If Not IsNothing(selectedInvoice) Then
                aRow("InvoiceNumber") = selectedInvoice.Reference
                If Not selectedInvoice.IsCredit Then
                    invoicedetails.ActivateFilter("InvoiceID = " & selectedInvoice.InvoiceID, "", DataViewRowState.CurrentRows)
                    If invoicedetails.Count > 0 Then
                        If invoicedetails(0).IsWebOrder Then
                            aRow("InvoiceType") = CInt(Invoice.InvoiceTypeEnum.WebOrder)
                        Else
                            aRow("InvoiceType") = CInt(Invoice.InvoiceTypeEnum.Commissary)
                        End If
                    End If
                Else
                    aRow("InvoiceType") = CInt(Invoice.InvoiceTypeEnum.Credit)
                End If
            End If
            processOrders.Tables("Postings").Rows.Add(aRow)
        Next

        spresult = SerializeBase64(processOrders)
        Return spresult
    End Function

End Class
