Imports clDatabase.SearchParameter

Partial Public Class TransactionList
    Inherits TableCollectionBase(Of Transaction)

    ''' <summary>
    ''' Further searches of DBFindV2 (after DBFindSingle): the commissary's customer invoices and
    ''' their credits (a credit is a customer invoice of negative amount), purchase orders,
    ''' inventory receipts, the service requests' lookups, reports and upgrade steps. Returns
    ''' False for a type it does not know. Searches over a period take the dates the longer DBFind
    ''' overloads stage.
    ''' </summary>
    Private Function DBFindCommissary(ByVal ClearRecords As Boolean, ByVal Type As DBFindEnum, ByVal Value1 As Object, ByVal Value2 As Object, ByVal Value3 As Object, ByVal Value4 As Object, ByVal Adapter As IDbDataAdapter) As Boolean
        Dim db As clDatabase.Database = Globals.GlobalSettings.Database
        Select Case Type
            Case DBFindEnum.PurchaseOrdersAll : db.AddSelectParameter("TransactionType", Transaction.TransactionType.PurchaseOrder)
            Case DBFindEnum.PurchaseOrderReceipts : db.AddSelectParameter("TransactionType", Transaction.TransactionType.POReceipt)

            Case DBFindEnum.CustomerInvoiceCredits, DBFindEnum.CustInvoiceTransactionsCreditActivePosted, DBFindEnum.CustInvoiceTransactionsNoCreditActivePosted,
                 DBFindEnum.CustomerInvoicesCreditByEntityIDActivePosted, DBFindEnum.CustomerInvoicesNoCreditByEntityIDActivePosted
                ' Posted customer invoices, of every customer or of the customer Value1: the credits
                ' (negative amount) or the sales; the ActivePosted ones only those not voided.
                db.AddSelectParameter("TransactionType", Transaction.TransactionType.CustomerInvoice)
                db.AddSelectParameter("IsPosted", 1)
                If Type <> DBFindEnum.CustomerInvoiceCredits Then db.AddSelectParameter("IsVoided", 0)
                If Type = DBFindEnum.CustomerInvoicesCreditByEntityIDActivePosted OrElse Type = DBFindEnum.CustomerInvoicesNoCreditByEntityIDActivePosted Then db.AddSelectParameter("PrimaryEntityID", Value1)
                If Type = DBFindEnum.CustInvoiceTransactionsNoCreditActivePosted OrElse Type = DBFindEnum.CustomerInvoicesNoCreditByEntityIDActivePosted Then
                    db.AddSelectParameter("WriteAmount", 0, ParamTestEnum.GreaterThanOrEqual)
                Else
                    db.AddSelectParameter("WriteAmount", 0, ParamTestEnum.LessThan)
                End If

            Case DBFindEnum.CustomerInvoicesAllUnExported, DBFindEnum.CustomerInvoicesByPostingID
                ' Posted customer invoices that no order export has carried yet (the exports set
                ' their detail's IsExported), or those of the posting Value1.
                db.AddJoinParameter("Transactions.TransactionID", "TransactionDetails.TransactionID")
                db.AddSelectParameter("Transactions.TransactionType", Transaction.TransactionType.CustomerInvoice)
                If Type = DBFindEnum.CustomerInvoicesByPostingID Then
                    db.AddSelectParameter("TransactionDetails.PostingID", Value1)
                Else
                    db.AddSelectParameter("Transactions.IsPosted", 1)
                    db.AddSelectParameter("TransactionDetails.IsExported", 0)
                End If

            Case DBFindEnum.InvoicesByCreditInvoiceID
                ' The transactions of the credit invoices that the lines of the invoice Value1 name.
                db.AddSelectParameter(" InvoiceID IN (SELECT CreditInvoiceID FROM InvoiceDetails WHERE InvoiceID = " & CLng(Value1) & " AND CreditInvoiceID > 0)", 0, ParamTestEnum.Passthrough)

            Case DBFindEnum.CommissionTransferByInvoiceID
                db.AddSelectParameter("TransactionType", Transaction.TransactionType.Bill)
                db.AddSelectParameter("AddType", Transaction.BillTypeEnum.CommissionTransfer)
                db.AddSelectParameter("InvoiceID", Value1)

            Case DBFindEnum.dbfindFromInvoiceSaleEntity
                ' The transactions of the invoice Value1 that the sale entity Value2 stands on.
                db.AddSelectParameter("InvoiceID", Value1)
                db.AddSelectGroup(1, 0, clDatabase.SearchParameterGroup.LogicalOperationEnum.OrOperation)
                db.AddSelectParameter("PrimaryEntityID", Value2, ParamTestEnum.Equal, OrderCriteriaEnum.None, False, 1)
                db.AddSelectParameter("SecEntityID", Value2, ParamTestEnum.Equal, OrderCriteriaEnum.None, False, 1)

            Case DBFindEnum.ByCheckTransactionID
                ' The residents' transactions posted on the same invoice as the customer invoice
                ' Value1 (its posting pairs), not the customer invoice itself.
                db.AddSelectParameter(" InvoiceID IN (SELECT Inv.InvoiceID FROM Transactions Inv WHERE Inv.TransactionID = " & CLng(Value1) & " AND Inv.InvoiceID > 0)", 0, ParamTestEnum.Passthrough)
                db.AddSelectParameter("TransactionID", Value1, ParamTestEnum.NotEqual)

            Case DBFindEnum.ftLoadByPurchaseID
                ' The residents' sale bills posted under the invoice's transaction Value1.
                db.AddSelectParameter("ParentTransactionID", Value1)
                db.AddSelectParameter("TransactionType", Transaction.TransactionType.Bill)
                db.AddSelectParameter("IsVoided", 0)

            Case DBFindEnum.ftLoadUnsentCredits
                ' The open credits the sale fund Value2 owes the resident Value1 (bills of the fund
                ' payable to the resident, neither paid nor voided).
                db.AddSelectParameter("TransactionType", Transaction.TransactionType.Bill)
                db.AddSelectParameter("PrimaryEntityID", Value2)
                db.AddSelectParameter("SecEntityID", Value1)
                db.AddSelectParameter("IsCleared", 0)
                db.AddSelectParameter("IsVoided", 0)

            Case DBFindEnum.FindByMajorMinorType, DBFindEnum.FindByMajor
                ' Stock received in the period: the adjustment items posted as receipts to stock
                ' (type and reason code), and the purchase order receipt items (type alone).
                If Type = DBFindEnum.FindByMajorMinorType Then
                    db.AddSelectParameter("TransactionType", Transaction.TransactionType.InventoryAdjustItem)
                    db.AddSelectParameter("AddType", Transaction.InventoryAdjustReasonCodeEnum.ReceiptToStock)
                Else
                    db.AddSelectParameter("TransactionType", Transaction.TransactionType.POReceiptItem)
                End If

            Case DBFindEnum.FindLastFirstComm
                ' The onsite customer's posted commissary invoices, newest first.
                db.AddSelectParameter("TransactionType", Transaction.TransactionType.CustomerInvoice)
                db.AddSelectParameter("PrimaryEntityID", Globals.GlobalSettings.UserOptions.OnsiteCustomerID)
                db.AddSelectParameter("IsPosted", 1)
                db.AddSelectParameter("DatePosted", 0, ParamTestEnum.NoTest, OrderCriteriaEnum.Descending)

            Case DBFindEnum.AllBillsWithTax
                db.AddSelectParameter("TransactionType", Transaction.TransactionType.Bill)
                db.AddSelectParameter("AddType", Transaction.BillTypeEnum.SalesFeesWithSalesTax)

            Case DBFindEnum.ChildBillsDesc, DBFindEnum.BillByParentTransactionID
                db.AddSelectParameter("ParentTransactionID", Value1)
                db.AddSelectParameter("TransactionType", Transaction.TransactionType.Bill)
                If Type = DBFindEnum.ChildBillsDesc Then db.AddSelectParameter("TransactionID", 0, ParamTestEnum.NoTest, OrderCriteriaEnum.Descending)

            Case DBFindEnum.UnlinkedACHWithdrawals
                ' ACH withdrawals posted on their own, under no transaction.
                db.AddSelectParameter("TransactionType", Transaction.TransactionType.ACH)
                db.AddSelectParameter("ParentTransactionID", 0)

            Case DBFindEnum.AllACHsAndACHDeposits
                db.AddSelectParameter("TransactionType", "(" & CInt(Transaction.TransactionType.ACH) & "," & CInt(Transaction.TransactionType.ACHDeposit) & ")", ParamTestEnum.InList)

            Case DBFindEnum.ByTypeNoVoids
                db.AddSelectParameter("TransactionType", Value1)
                db.AddSelectParameter("IsVoided", 0)

            Case DBFindEnum.AllTaggedOrigBills
                ' The bills (not their voids or reissues) that carry a tag.
                db.AddSelectParameter("TransactionType", Transaction.TransactionType.Bill)
                db.AddSelectParameter("Tag", 0, ParamTestEnum.GreaterThan)

            Case DBFindEnum.TransactionByTransysaID
                ' The transaction the debit card service's transaction ID Value1 was recorded for.
                db.AddJoinParameter("Transactions.TransactionID", "InterfaceTransactionDetails.TransactionID")
                db.AddSelectParameter("InterfaceTransactionDetails.InterfaceTransactionID", CStr(Value1))

            Case DBFindEnum.TransactionByReference
                ' The transaction of the unique reference Value1 (its GUIDReference), or, for a
                ' number, of that reference number (an invoice's number).
                db.AddSelectGroup(1, 0, clDatabase.SearchParameterGroup.LogicalOperationEnum.OrOperation)
                db.AddSelectParameter("GUIDReference", CStr(Value1), ParamTestEnum.Equal, OrderCriteriaEnum.None, False, 1)
                If IsNumeric(Value1) Then db.AddSelectParameter("AddNumber", CLng(Value1), ParamTestEnum.Equal, OrderCriteriaEnum.None, False, 1)

            Case DBFindEnum.ReversalRefPK
                ' The reversal of the deposit whose GUID is Value1: the deposit voided, or its void.
                db.AddSelectParameter("GUIDReference", CStr(Value1))
                db.AddSelectGroup(1, 0, clDatabase.SearchParameterGroup.LogicalOperationEnum.OrOperation)
                db.AddSelectParameter("IsVoided", 1, ParamTestEnum.Equal, OrderCriteriaEnum.None, False, 1)
                db.AddSelectParameter(" (TransactionType % 10) = 1", 0, ParamTestEnum.Passthrough, OrderCriteriaEnum.None, False, 1)

            Case DBFindEnum.ByStashID
                ' A stashed transaction keeps its stash (transaction group) negated in MoneyCountID.
                db.AddSelectParameter("MoneyCountID", -CLng(Value1))

            Case DBFindEnum.PhoneTimeRefunds
                ' The phone time refunds billed to the resident Value1.
                db.AddSelectParameter("TransactionType", Transaction.TransactionType.Bill)
                db.AddSelectParameter("AddType", Transaction.BillTypeEnum.PhoneTimeRefund)
                db.AddSelectParameter("SecEntityID", Value1)

            Case DBFindEnum.LikeCommentWithoutPaidInFull
                db.AddSelectParameter("CommentOrig", "%" & CStr(Value1) & "%", ParamTestEnum.LikeString)
                db.AddSelectParameter("CommentOrig", "%Paid in Full%", ParamTestEnum.NotLikeString)

            Case DBFindEnum.ByIDReversable
                ' The live transactions into the forfeiture fund Value1 from residents' accounts,
                ' which can still be reversed.
                db.AddSelectParameter("SecEntityID", Value1)
                db.AddSelectParameter("IsVoided", 0)

            Case DBFindEnum.CNPTallyReportAccountTrans
                ' The period's transactions that debit or credit an account of number Value1.
                db.AddSelectGroup(1, 0, clDatabase.SearchParameterGroup.LogicalOperationEnum.OrOperation)
                db.AddSelectParameter(" DBAccountID IN (SELECT AccountID FROM Accounts WHERE AccountNumber = " & CLng(Value1) & ")", 0, ParamTestEnum.Passthrough, OrderCriteriaEnum.None, False, 1)
                db.AddSelectParameter(" CRAccountID IN (SELECT AccountID FROM Accounts WHERE AccountNumber = " & CLng(Value1) & ")", 0, ParamTestEnum.Passthrough, OrderCriteriaEnum.None, False, 1)

            Case DBFindEnum.DenialsForITR
                ' The voids and reversals of the transaction Value1.
                db.AddSelectParameter("OrigTransactionID", Value1)
                db.AddSelectParameter(" (TransactionType % 10) = 1", 0, ParamTestEnum.Passthrough)

            Case DBFindEnum.FindByNotClearedBySecondary
                ' The account's open items, by the account they are owed to.
                db.AddSelectParameter("PrimaryEntityID", Value1)
                db.AddSelectParameter("IsCleared", 0)
                db.AddSelectParameter("SecEntityID", 0, ParamTestEnum.NoTest, OrderCriteriaEnum.Ascending)

            Case DBFindEnum.FindByParentTransactions
                ' The account's own transactions (on either side), not the items under them.
                db.AddSelectGroup(1, 0, clDatabase.SearchParameterGroup.LogicalOperationEnum.OrOperation)
                db.AddSelectParameter("PrimaryEntityID", Value1, ParamTestEnum.Equal, OrderCriteriaEnum.None, False, 1)
                db.AddSelectParameter("SecEntityID", Value1, ParamTestEnum.Equal, OrderCriteriaEnum.None, False, 1)
                db.AddSelectParameter("ParentTransactionID", 0)
                db.AddSelectParameter("TransactionID", 0, ParamTestEnum.NoTest, OrderCriteriaEnum.Ascending)

            Case DBFindEnum.Find_BanksByEntityIDFundNumberUserIDCreated
                ' The bills of the resident Value1 to the fund Value2 written by the user Value3.
                db.AddSelectParameter("TransactionType", Transaction.TransactionType.Bill)
                db.AddSelectParameter("PrimaryEntityID", Value1)
                db.AddSelectParameter("SecEntityID", Value2)
                db.AddSelectParameter("UserID", Value3)
                db.AddSelectParameter("IsVoided", 0)

            Case DBFindEnum.Find_TransactionsAwaitingApproval
                ' The e-mail bills of the resident of GUID Value1 still unpaid.
                db.AddJoinParameter("Transactions.PrimaryEntityID", "Entities.EntityID")
                db.AddSelectParameter("Entities.GUIDRef", New Guid(CStr(Value1)))
                db.AddSelectParameter("Transactions.TransactionType", Transaction.TransactionType.Bill)
                db.AddSelectParameter("Transactions.SecEntityID", Globals.GlobalSettings.UserOptions.EmailFundID)
                db.AddSelectParameter("Transactions.IsCleared", 0)
                db.AddSelectParameter("Transactions.IsVoided", 0)

            Case DBFindEnum.SidFromEntity
                ' The resident's open debts (bills neither paid nor voided).
                db.AddSelectParameter("TransactionType", Transaction.TransactionType.Bill)
                db.AddSelectParameter("PrimaryEntityID", Value1)
                db.AddSelectParameter("IsCleared", 0)
                db.AddSelectParameter("IsVoided", 0)

            Case DBFindEnum.WesternUnionOrWebTransfersToConfirm
                ' The live Western Union and web deposits after the transaction Value1.
                db.AddSelectParameter("TransactionType", Transaction.TransactionType.Bill)
                db.AddSelectParameter("AddType", "(" & CInt(Transaction.BillTypeEnum.WesternUnion) & "," & CInt(Transaction.BillTypeEnum.WesternUnionWebDeposit) & ")", ParamTestEnum.InList)
                db.AddSelectParameter("TransactionID", Value1, ParamTestEnum.GreaterThan)
                db.AddSelectParameter("IsVoided", 0)

            Case DBFindEnum.eSubTransIDOffsetTransaction, DBFindEnum.eSubTransIDClosingTransaction
                ' What was paid on the bond Value1: its bond payments (which offset it) and the
                ' bondsman's pays (which close it).
                db.AddSelectParameter("OrigTransactionID", Value1)
                If Type = DBFindEnum.eSubTransIDOffsetTransaction Then
                    db.AddSelectParameter("TransactionType", Transaction.TransactionType.Bill)
                    db.AddSelectParameter("AddType", Transaction.BillTypeEnum.Bond)
                Else
                    db.AddSelectParameter("TransactionType", Transaction.TransactionType.BondsmanBondPay)
                End If

            Case DBFindEnum.AutoTransByRemittedID, DBFindEnum.NonAutoTransByRemittedID
                ' The payments the tag remittance check Value1 remitted (named in their detail), on
                ' scheduled bills (those of an automatic transaction) or on the other bills.
                db.AddJoinParameter("Transactions.TransactionID", "TransactionDetails.TransactionID")
                db.AddSelectParameter("TransactionDetails.RemittanceTransID", Value1)
                db.AddSelectParameter(" Transactions.OrigTransactionID " & If(Type = DBFindEnum.AutoTransByRemittedID, "IN", "NOT IN") & " (SELECT Bills.TransactionID FROM Transactions Bills WHERE Bills.AutoTransactionID > 0)", 0, ParamTestEnum.Passthrough)

            Case DBFindEnum.fnProcessorReference
                ' The card charge's own transaction (the processor returns its TransactionID).
                db.AddSelectParameter("TransactionID", Value1)

            Case Else
                Return False
        End Select
        db.DBSelectQuery(ClearRecords, _ds, Adapter)
        Return True
    End Function

End Class
