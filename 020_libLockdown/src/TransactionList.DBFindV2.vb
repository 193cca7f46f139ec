' Loads Transaction rows into this collection. A DBFindEnum query kind and up to four loosely
' typed values are turned into search criteria on the global database object, and one select then
' runs through the Transactions data adapter into _ds. Each Select Case branch builds its
' conditions with AddSelectParameter, AddSelectGroup and AddJoinParameter, then ends with
' DBSelectQuery, so criteria must be added before that call. Kinds not listed here go to
' DBFindSingle, DBFindBanking, DBFindResidents and DBFindCommissary in that order, and an
' exception is thrown if none of them accepts the kind. After the select, any detail, disbursement
' or remittance list already attached is reloaded so that it matches the new rows.
Imports clDatabase.SearchParameter
Imports clDatabase.SearchParameterGroup

Partial Public Class TransactionList
    Inherits TableCollectionBase(Of Transaction)


    ''' <summary>
    ''' Value1 to Value4 change meaning with Type: entity IDs, dates, list strings for InList tests,
    ''' or a row limit in Value4. They are Object, so tests such as Value1 &gt; 0 and Value2 = True
    ''' are resolved at run time on whatever was passed. ClearRecords both decides the Me.Clear
    ''' below and is passed on to DBSelectQuery in most branches.
    ''' </summary>
    Public Function DBFindV2(ClearRecords As Boolean, Type As DBFindEnum, Value1 As Object, Optional Value2 As Object = Nothing, Optional Value3 As Object = Nothing, Optional Value4 As Object = Nothing)
        ' Every call below that starts with a dot goes to Globals.GlobalSettings.Database, which
        ' receives the criteria for the DBSelectQuery that ends each branch.
        With Globals.GlobalSettings.Database
            ' The Transactions table adapter is fetched once. It is handed to every DBSelectQuery
            ' and to each fallback finder in the Case Else chain.
            Dim Adapter As IDbDataAdapter = Globals.GlobalSettings.Database.TableAdapters.Transactions.DataAdapter

            ' With ClearRecords False the records already loaded are kept here, so one call can
            ' add to the rows of an earlier find.
            If ClearRecords Then
                Me.Clear()
            End If
            ' The row cursor is reset to 0 even when records are kept, so reading starts from the
            ' first row after any find.
            _iCurrentRow = 0

            Select Case Type

                ' Not-voided ResidentRelease transactions with DatePosted from Value1 to Value2,
                ' both bounds inclusive. Two parameters on the same field form the range.
                Case DBFindEnum.ResidentReleases
                    .AddSelectParameter("IsVoided", 0)
                    .AddSelectParameter("TransactionType", Transaction.TransactionType.ResidentRelease)
                    .AddSelectParameter("DatePosted", Value1, ParamTestEnum.GreaterThanOrEqual)
                    .AddSelectParameter("DatePosted", Value2, ParamTestEnum.LessThanOrEqual)
                    ' DBSelectQuery receives ClearRecords, the dataset _ds and the adapter. Every
                    ' branch ends with a call like this one, sometimes with a fourth row-count
                    ' argument.
                    .DBSelectQuery(ClearRecords, _ds, Adapter)

                Case DBFindEnum.ResidentReceipts
                    ' An InList value is a parenthesised, comma-separated string. This
                    ' concatenation yields (24300,1000,24200,4000), four literal type codes. The
                    ' other InList tests take their list strings from the Value arguments or from
                    ' helper methods.
                    .AddSelectParameter("TransactionType", "(" & 24300 & "," & 1000 & "," & 24200 & "," & 4000 & ")", ParamTestEnum.InList)
                    .AddSelectParameter("IsVoided", 0)
                    .DBSelectQuery(ClearRecords, _ds, Adapter)

                    'Return All debt transfer updates
                Case DBFindEnum.DebtTransferUpdates
                    ' Joining TransactionDetails on TransactionID lets the DebtNumber tests below
                    ' read detail columns. That is why those field names carry the table prefix.
                    .AddJoinParameter("Transactions.TransactionID", "TransactionDetails.TransactionID")
                    .AddSelectParameter("TransactionType", Transaction.TransactionType.Bill)
                    ' Group 1 hangs off the top level (parent 0) and joins its members with OR. A
                    ' row passes it when either DebtNumber test below holds. The trailing 1 in
                    ' those AddSelectParameter calls places them in this group.
                    .AddSelectGroup(1, 0, clDatabase.SearchParameterGroup.LogicalOperationEnum.OrOperation)
                    .AddSelectParameter("TransactionDetails.DebtNumber", 0, ParamTestEnum.GreaterThan, , , 1)
                    .AddSelectParameter("TransactionDetails.DebtNumber", 0, ParamTestEnum.NotEqual, , , 1)
                    ' A Passthrough parameter is inserted as raw SQL text, so its value argument
                    ' is left empty. It keeps only bills whose TransactionID is the
                    ' OrigTransactionID of some row whose joined detail has IsExported 0.
                    .AddSelectParameter(" (Transactions.TransactionID IN (SELECT OrigTransactionID FROM Transactions, TransactionDetails where Transactions.TransactionID = TransactionDetails.TransactionID and IsExported=0))", "", ParamTestEnum.Passthrough)
                    .DBSelectQuery(ClearRecords, _ds, Adapter)


                    'Return all unpaid resident debt transfers
                Case DBFindEnum.DebtTransfersUnaccepted
                    ' Resident debt transfers whose detail row has a nonzero DebtNumber and that
                    ' are neither cleared nor voided.
                    .AddJoinParameter("Transactions.TransactionID", "TransactionDetails.transactionid")
                    .AddSelectParameter("TransactionType", Transaction.TransactionType.ResidentDebtTransfer)
                    .AddSelectParameter("TransactionDetails.debtnumber", 0, ParamTestEnum.NotEqual)
                    .AddSelectParameter("IsCleared", 0)
                    .AddSelectParameter("IsVoided", 0)
                    .DBSelectQuery(ClearRecords, _ds, Adapter)

                Case DBFindEnum.BillBySecEntityIDAndBIllType
                    ' Value1 is the secondary entity and Value2 the AddType. No TransactionType or
                    ' IsVoided filter is added, so rows of any type, voided ones included, can
                    ' come back.
                    .AddSelectParameter("SecEntityID", Value1)
                    .AddSelectParameter("AddType", Value2)
                    .DBSelectQuery(ClearRecords, _ds, Adapter)

                Case DBFindEnum.BillByInvoiceIDAndEntityID
                    ' Bills matching invoice Value1 for primary entity Value2. Voided rows are not
                    ' excluded.
                    .AddSelectParameter("TransactionType", Transaction.TransactionType.Bill)
                    .AddSelectParameter("InvoiceID", Value1)
                    .AddSelectParameter("PrimaryEntityID", Value2)
                    .DBSelectQuery(ClearRecords, _ds, Adapter)

                Case DBFindEnum.CustomerInvoicesPostedByInvoiceIDAndPrimaryEntity
                    ' Same lookup as the bill branch above, but for CustomerInvoice rows, and only
                    ' those with IsPosted 1.
                    .AddSelectParameter("TransactionType", Transaction.TransactionType.CustomerInvoice)
                    .AddSelectParameter("InvoiceID", Value1)
                    .AddSelectParameter("PrimaryEntityID", Value2)
                    .AddSelectParameter("IsPosted", 1)
                    .DBSelectQuery(ClearRecords, _ds, Adapter)

                Case DBFindEnum.ResidentReleasesAndChildren
                    ' Group 1 is an OR of two AND sub-groups. Group 2 picks the release rows
                    ' themselves, and group 3 picks rows whose parent is such a release. Value2
                    ' and Value3 bound DatePosted in both.
                    .AddSelectGroup(1, 0, clDatabase.SearchParameterGroup.LogicalOperationEnum.OrOperation)

                    .AddSelectGroup(2, 1, LogicalOperationEnum.AndOperation)
                    ' Group 2 requires the row to be not voided, to have the literal type code
                    ' 18000, and to have DatePosted from Value2 to Value3 inclusive.
                    .AddSelectParameter("IsVoided", 0, , , , 2)
                    .AddSelectParameter("TransactionType", 18000, , , , 2)
                    .AddSelectParameter("DatePosted", Value2, ParamTestEnum.GreaterThanOrEqual, , , 2)
                    .AddSelectParameter("DatePosted", Value3, ParamTestEnum.LessThanOrEqual, , , 2)

                    .AddSelectGroup(3, 1, LogicalOperationEnum.AndOperation)

                    ' Group 3 first requires a parent (ParentTransactionID above 0). The
                    ' passthrough below then checks that the parent's own DatePosted lies in the
                    ' same range.
                    .AddSelectParameter("ParentTransactionID", 0, ParamTestEnum.GreaterThan, , , 3)
                    ' The subquery joins Transactions to itself under the aliases
                    ' ReleaseTransactions and ChildTransactions. CStr turns each date into text,
                    ' and any single quote is doubled so the text stays inside the quoted literal;
                    ' a value O'B would be written O''B.
                    .AddSelectParameter(" ParentTransactionID IN (SELECT ReleaseTransactions.TransactionID FROM Transactions ReleaseTransactions, Transactions ChildTransactions WHERE ChildTransactions.ParentTransactionID = ReleaseTransactions.TransactionID AND ReleaseTransactions.DatePosted <= '" & Replace(CStr(Value3), "'", "''") & "' AND ReleaseTransactions.DatePosted >= '" & Replace(CStr(Value2), "'", "''") & "')", 0, ParamTestEnum.Passthrough, , , 3)
                    .DBSelectQuery(ClearRecords, _ds, Adapter)


                Case DBFindEnum.InventoryReceiptForProductIDInventoryIDMostRecentActiveNonzero
                    Dim Criteria As String
                    ' CLng turns both IDs into whole numbers before they go into the SQL text, and
                    ' it throws InvalidCastException for a value that cannot convert. The TOP 1
                    ' subquery sorts by DatePosted and then TransactionID, both descending: the
                    ' newest posting wins, and among equal dates the higher ID wins. Qualifying
                    ' rows must have Qty not 0, IsVoided 0 and one of two literal type codes.
                    Criteria = " TransactionID IN (SELECT TOP 1 TransactionID FROM Transactions WHERE ProductID = " & CLng(Value1) & " AND InventoryID = " & CLng(Value2) & " AND (TransactionType = 27600 OR TransactionType = 27350) AND Qty <> 0 and IsVoided = 0 order by DatePosted DESC, TransactionID DESC)"
                    ' The whole condition is passthrough text, and its IN list holds at most one
                    ' TransactionID.
                    .AddSelectParameter(Criteria, 0, ParamTestEnum.Passthrough)
                    .DBSelectQuery(ClearRecords, _ds, Adapter)

                    'Return all settlements to a bank account in the date range
                Case DBFindEnum.SettlementsByBankAccounts
                    .AddJoinParameter("Transactions.TransactionID", "TransactionDetails.TransactionID")
                    .AddSelectParameter("TransactionType", Transaction.TransactionType.Settlement)
                    ' ParamTestEnum.NoTest entries set the sort order here, DatePosted
                    ' ascending, rather than narrowing the rows.
                    .AddSelectParameter("DatePosted", 0, ParamTestEnum.NoTest, OrderCriteriaEnum.Ascending)
                    ' Settlements that are neither cleared nor voided, whose TargetBankAccountID
                    ' matches Value1 or Value2 through group 1. To search a single account, pass
                    ' the same ID twice.
                    .AddSelectParameter("IsCleared", 0)
                    .AddSelectParameter("IsVoided", 0)

                    .AddSelectGroup(1, 0, clDatabase.SearchParameterGroup.LogicalOperationEnum.OrOperation)
                    .AddSelectParameter("TargetBankAccountID", Value1, , , , 1)
                    .AddSelectParameter("TargetBankAccountID", Value2, , , , 1)
                    .DBSelectQuery(ClearRecords, _ds, Adapter)


                Case DBFindEnum.ActiveBillsByPrimaryAndSecEntities
                    ' Not-voided bills between primary entity Value1 and secondary entity Value2,
                    ' oldest DatePosted first.
                    .AddSelectParameter("TransactionType", Transaction.TransactionType.Bill)
                    .AddSelectParameter("PrimaryEntityID", Value1)
                    .AddSelectParameter("SecEntityID", Value2)
                    .AddSelectParameter("DatePosted", 0, ParamTestEnum.NoTest, OrderCriteriaEnum.Ascending)
                    .AddSelectParameter("IsVoided", 0)
                    .DBSelectQuery(ClearRecords, _ds, Adapter)

                Case DBFindEnum.BillsByPrimaryAndSecEntities
                    ' Group 1 ORs Bill with BillVoid, so bills and their void rows come back
                    ' together. The entity tests stay at the top level, outside the group.
                    .AddSelectGroup(1, 0, clDatabase.SearchParameterGroup.LogicalOperationEnum.OrOperation)

                    .AddSelectParameter("TransactionType", Transaction.TransactionType.Bill, , , , 1)
                    .AddSelectParameter("TransactionType", Transaction.TransactionType.BillVoid, , , , 1)
                    .AddSelectParameter("PrimaryEntityID", Value1)
                    .AddSelectParameter("SecEntityID", Value2)
                    .AddSelectParameter("DatePosted", 0, ParamTestEnum.NoTest, OrderCriteriaEnum.Ascending)


                    .DBSelectQuery(ClearRecords, _ds, Adapter)


                Case DBFindEnum.PrimaryInListAndSecEntityID
                    ' Value1 is a list string of primary entity IDs. Results are sorted by
                    ' DateWritten rather than DatePosted, and no type or void filter is added.
                    .AddSelectParameter("PrimaryEntityID", Value1, ParamTestEnum.InList)
                    .AddSelectParameter("SecEntityID", Value2)
                    .AddSelectParameter("DateWritten", 0, ParamTestEnum.NoTest, OrderCriteriaEnum.Ascending)
                    .DBSelectQuery(ClearRecords, _ds, Adapter)

                Case DBFindEnum.ActiveUnpaidBillsByPrimaryListAndSecEntity
                    ' Not-voided, uncleared bills for any primary entity in the Value1 list and
                    ' secondary entity Value2, posted from Value3 to Value4. DatePosted is used
                    ' three times: twice as a bound and once for the ascending sort.
                    .AddSelectParameter("TransactionType", Transaction.TransactionType.Bill)
                    .AddSelectParameter("PrimaryEntityID", Value1, ParamTestEnum.InList)
                    .AddSelectParameter("SecEntityID", Value2)
                    .AddSelectParameter("DatePosted", Value3, ParamTestEnum.GreaterThanOrEqual)
                    .AddSelectParameter("DatePosted", Value4, ParamTestEnum.LessThanOrEqual)
                    .AddSelectParameter("DatePosted", 0, ParamTestEnum.NoTest, OrderCriteriaEnum.Ascending)
                    .AddSelectParameter("IsVoided", 0)
                    .AddSelectParameter("IsCleared", 0)
                    .DBSelectQuery(ClearRecords, _ds, Adapter)

                Case DBFindEnum.ChildBillsByParentAndPrimaryEntityID
                    .AddSelectParameter("TransactionType", Transaction.TransactionType.Bill)
                    ' Bills whose ParentTransactionID is Value1, for primary entity Value2, newest
                    ' DatePosted first.
                    .AddSelectParameter("ParentTransactionID", Value1)
                    .AddSelectParameter("PrimaryEntityID", Value2)
                    .AddSelectParameter("DatePosted", 0, ParamTestEnum.NoTest, OrderCriteriaEnum.Descending)
                    .DBSelectQuery(ClearRecords, _ds, Adapter)

                Case DBFindEnum.DebtTransfersByDebtNumberAndEntityID
                    ' The detail join is needed because the DebtNumber matched against Value2
                    ' lives in TransactionDetails. Voided transfers are not excluded.
                    .AddJoinParameter("Transactions.TransactionID", "TransactionDetails.TransactionID")
                    .AddSelectParameter("PrimaryEntityID", Value1)
                    .AddSelectParameter("TransactionType", Transaction.TransactionType.ResidentDebtTransfer)
                    .AddSelectParameter("TransactionDetails.DebtNumber", Value2)

                    .DBSelectQuery(ClearRecords, _ds, Adapter)


                Case DBFindEnum.TransactionsByEntityIDAndBookingID
                    .AddSelectParameter("PrimaryEntityID", Value1)
                    ' Keeps transactions that have a detail row whose BookingID differs from
                    ' Value2, with single quotes in the text doubled. A transaction with no detail
                    ' row is not in the subquery's result, so it drops out as well.
                    .AddSelectParameter(" TransactionID IN (SELECT TransactionID FROM TransactionDetails WHERE BookingID <> '" & Replace(CStr(Value2), "'", "''") & "')", 0, ParamTestEnum.Passthrough)

                    .DBSelectQuery(ClearRecords, _ds, Adapter)


                Case DBFindEnum.OpenPreviousEntityByIDAndTransID
                    .AddSelectParameter("TransactionType", Transaction.TransactionType.OpenEntity)
                    .AddSelectParameter("PrimaryEntityID", Value1)
                    ' This one parameter both limits DatePosted to Value2 or earlier and sorts by
                    ' it ascending. With a row count of 1 passed to DBSelectQuery, the single row
                    ' kept is the first OpenEntity row in that order.
                    .AddSelectParameter("DatePosted", Value2, ParamTestEnum.LessThanOrEqual, OrderCriteriaEnum.Ascending)
                    .DBSelectQuery(ClearRecords, _ds, Adapter, 1)


                Case DBFindEnum.AllResidentOpensByEntityIDListAndDate
                    .AddSelectParameter("TransactionType", Transaction.TransactionType.OpenEntity)
                    ' Every OpenEntity row for the listed entities up to Value2, with no void
                    ' filter and no ordering. The next branch is the same query for CloseEntity.
                    .AddSelectParameter("PrimaryEntityID", Value1, ParamTestEnum.InList)
                    .AddSelectParameter("DatePosted", Value2, ParamTestEnum.LessThanOrEqual)
                    .DBSelectQuery(ClearRecords, _ds, Adapter)

                Case DBFindEnum.AllResidentReleasesByEntityIDListAndDate
                    .AddSelectParameter("TransactionType", Transaction.TransactionType.CloseEntity)
                    .AddSelectParameter("PrimaryEntityID", Value1, ParamTestEnum.InList)
                    .AddSelectParameter("DatePosted", Value2, ParamTestEnum.LessThanOrEqual)
                    .DBSelectQuery(ClearRecords, _ds, Adapter)

                Case DBFindEnum.CustomerInvoiceMostRecentByInvoiceID
                    .AddSelectParameter("TransactionType", Transaction.TransactionType.CustomerInvoice)
                    ' The roles are reversed compared with the invoice branches above: here Value2
                    ' is the InvoiceID and Value1 the primary entity.
                    .AddSelectParameter("InvoiceID", Value2)
                    .AddSelectParameter("PrimaryEntityID", Value1)
                    .AddSelectParameter("IsPosted", 1)
                    .AddSelectParameter("IsVoided", 0)
                    ' Sorting DatePosted descending and asking for one row keeps the latest
                    ' posted, not-voided invoice.
                    .AddSelectParameter("DatePosted", 0, ParamTestEnum.NoTest, OrderCriteriaEnum.Descending)
                    .DBSelectQuery(ClearRecords, _ds, Adapter, 1)


                Case DBFindEnum.AllCashDrawerTransactionsInList

                    ' Group 1 ORs four types: Add, AddVoid, CashDisbursement and
                    ' CashDisbursementVoid.
                    .AddSelectGroup(1, 0, clDatabase.SearchParameterGroup.LogicalOperationEnum.OrOperation)

                    .AddSelectParameter("TransactionType", Transaction.TransactionType.Add, , , , 1)
                    .AddSelectParameter("TransactionType", Transaction.TransactionType.AddVoid, , , , 1)
                    .AddSelectParameter("TransactionType", Transaction.TransactionType.CashDisbursement, , , , 1)
                    .AddSelectParameter("TransactionType", Transaction.TransactionType.CashDisbursementVoid, , , , 1)

                    ' A positive Value1 limits the search to that one bank account. Zero or less
                    ' uses an InList of the string built by MakeBankAccountListString, so only
                    ' accounts in that string are searched; for example, Value1 = 0 gives
                    ' BankAccountID IN that list.
                    If Value1 > 0 Then
                        .AddSelectParameter("BankAccountID", Value1)
                    Else
                        .AddSelectParameter("BankAccountID", Globals.GlobalSettings.BankAccounts.MakeBankAccountListString, ParamTestEnum.InList)
                    End If
                    ' Value2 must be a list string of cash drawer IDs, even for a single drawer,
                    ' because the test is InList.
                    .AddSelectParameter("CashDrawerID", Value2, ParamTestEnum.InList)


                    .DBSelectQuery(ClearRecords, _ds, Adapter)


                Case DBFindEnum.AllCashDisbursementsInList
                    ' Same shape as the branch above, narrowed to cash disbursements and their
                    ' voids.
                    .AddSelectGroup(1, 0, clDatabase.SearchParameterGroup.LogicalOperationEnum.OrOperation)
                    .AddSelectParameter("TransactionType", Transaction.TransactionType.CashDisbursement, , , , 1)
                    .AddSelectParameter("TransactionType", Transaction.TransactionType.CashDisbursementVoid, , , , 1)
                    If Value1 > 0 Then
                        .AddSelectParameter("BankAccountID", Value1)
                    Else
                        .AddSelectParameter("BankAccountID", Globals.GlobalSettings.BankAccounts.MakeBankAccountListString, ParamTestEnum.InList)
                    End If
                    .AddSelectParameter("CashDrawerID", Value2, ParamTestEnum.InList)
                    .DBSelectQuery(ClearRecords, _ds, Adapter)


                Case DBFindEnum.MoneyCountsCashDrawerInList
                    ' MoneyCount rows in the listed drawers, oldest DatePosted first, with the
                    ' same bank-account rule as the branches above.
                    .AddSelectParameter("TransactionType", Transaction.TransactionType.MoneyCount)
                    .AddSelectParameter("DatePosted", 0, ParamTestEnum.NoTest, OrderCriteriaEnum.Ascending)
                    If Value1 > 0 Then
                        .AddSelectParameter("BankAccountID", Value1)
                    Else
                        .AddSelectParameter("BankAccountID", Globals.GlobalSettings.BankAccounts.MakeBankAccountListString, ParamTestEnum.InList)
                    End If
                    .AddSelectParameter("CashDrawerID", Value2, ParamTestEnum.InList)
                    .DBSelectQuery(ClearRecords, _ds, Adapter)

                Case DBFindEnum.AllMoneyReceiptsCashDrawerInList
                    ' Add and AddVoid rows only. Otherwise this is the same as the cash drawer
                    ' branches above.
                    .AddSelectGroup(1, 0, clDatabase.SearchParameterGroup.LogicalOperationEnum.OrOperation)
                    .AddSelectParameter("TransactionType", Transaction.TransactionType.Add, , , , 1)
                    .AddSelectParameter("TransactionType", Transaction.TransactionType.AddVoid, , , , 1)
                    If Value1 > 0 Then
                        .AddSelectParameter("BankAccountID", Value1)
                    Else
                        .AddSelectParameter("BankAccountID", Globals.GlobalSettings.BankAccounts.MakeBankAccountListString, ParamTestEnum.InList)
                    End If
                    .AddSelectParameter("CashDrawerID", Value2, ParamTestEnum.InList)
                    .DBSelectQuery(ClearRecords, _ds, Adapter)

                Case DBFindEnum.UnRemittedTaggedTransactions
                    ' Bill payments with a positive Tag, whose detail RemittanceTransID is 0, and
                    ' that are not voided.
                    .AddJoinParameter("Transactions.TransactionID", "TransactionDetails.TransactionID")
                    .AddSelectParameter("RemittanceTransID", 0)
                    .AddSelectParameter("IsVoided", 0)
                    .AddSelectParameter("Tag", 0, ParamTestEnum.GreaterThan)
                    .AddSelectParameter("TransactionType", Transaction.TransactionType.BillPayment)

                    ' Group 1 passes when OrigTransactionID is in the Value2 list or DateCleared
                    ' is on or after Value3. Group 2, also under the top level, passes when Value1
                    ' is the primary or the secondary entity.
                    .AddSelectGroup(1, 0, clDatabase.SearchParameterGroup.LogicalOperationEnum.OrOperation)
                    .AddSelectParameter("OrigTransactionID", Value2, ParamTestEnum.InList, , , 1)
                    .AddSelectParameter("DateCleared", Value3, ParamTestEnum.GreaterThanOrEqual, , , 1)

                    .AddSelectGroup(2, 0, clDatabase.SearchParameterGroup.LogicalOperationEnum.OrOperation)
                    .AddSelectParameter("PrimaryEntityID", Value1, , , , 2)
                    .AddSelectParameter("SecEntityID", Value1, , , , 2)

                    .DBSelectQuery(ClearRecords, _ds, Adapter)

                Case DBFindEnum.UnRemittedPreQuery
                    ' Matches the same tagged, not-voided, not-yet-remitted bill payments for
                    ' entity Value1 on either side. Instead of an ID list, it bounds DateCleared
                    ' from Value2 to Value3.
                    .AddJoinParameter("Transactions.TransactionID", "TransactionDetails.TransactionID")
                    .AddSelectParameter("RemittanceTransID", 0)
                    .AddSelectParameter("IsVoided", 0)

                    .AddSelectGroup(1, 0, clDatabase.SearchParameterGroup.LogicalOperationEnum.OrOperation)
                    .AddSelectParameter("PrimaryEntityID", Value1, , , , 1)
                    .AddSelectParameter("SecEntityID", Value1, , , , 1)

                    .AddSelectParameter("Tag", 0, ParamTestEnum.GreaterThan)
                    .AddSelectParameter("TransactionType", Transaction.TransactionType.BillPayment)
                    .AddSelectParameter("DateCleared", Value2, ParamTestEnum.GreaterThanOrEqual)
                    .AddSelectParameter("DateCleared", Value3, ParamTestEnum.LessThanOrEqual)
                    .DBSelectQuery(ClearRecords, _ds, Adapter)

                Case DBFindEnum.TaggedBillsInList
                    .AddJoinParameter("Transactions.TransactionID", "TransactionDetails.TransactionID")
                    ' Transactions.TransactionID is qualified because the joined
                    ' TransactionDetails also has a TransactionID column. Rows must be in the
                    ' Value1 list, be not-voided bills, and have a ScheduledPaymentDate from
                    ' Value2 to Value3.
                    .AddSelectParameter("Transactions.TransactionID", Value1, ParamTestEnum.InList)
                    .AddSelectParameter("IsVoided", 0)
                    .AddSelectParameter("TransactionType", Transaction.TransactionType.Bill)
                    .AddSelectParameter("TransactionDetails.ScheduledPaymentDate", Value2, ParamTestEnum.GreaterThanOrEqual)
                    .AddSelectParameter("TransactionDetails.ScheduledPaymentDate", Value3, ParamTestEnum.LessThanOrEqual)
                    .DBSelectQuery(ClearRecords, _ds, Adapter)

                Case DBFindEnum.TaggedAndScheduledBills
                    ' Not-voided bills that are tagged or carry an AutoTransactionID above 0,
                    ' through the OR in group 1.
                    .AddSelectGroup(1, 0, clDatabase.SearchParameterGroup.LogicalOperationEnum.OrOperation)
                    .AddSelectParameter("IsVoided", 0)
                    .AddSelectParameter("TransactionType", Transaction.TransactionType.Bill)
                    .AddSelectParameter("Tag", 0, ParamTestEnum.GreaterThan, , , 1)
                    .AddSelectParameter("AutoTransactionID", 0, ParamTestEnum.GreaterThan, , , 1)
                    .DBSelectQuery(ClearRecords, _ds, Adapter)

                Case DBFindEnum.TaggedBillsByScheduledTime
                    .AddJoinParameter("Transactions.TransactionID", "TransactionDetails.TransactionID")
                    .AddSelectParameter("IsVoided", 0)
                    .AddSelectParameter("TransactionType", Transaction.TransactionType.Bill)
                    .AddSelectParameter("Tag", 0, ParamTestEnum.GreaterThan)

                    ' Group 1 ORs group 2 (the ScheduledPaymentDate window from Value1 to Value2)
                    ' with membership of TransactionID in the Value3 list, so listed bills come
                    ' back even outside the window. Group 3 requires Value4 to be the primary or
                    ' the secondary entity.
                    .AddSelectGroup(1, 0, clDatabase.SearchParameterGroup.LogicalOperationEnum.OrOperation)
                    .AddSelectGroup(2, 1, LogicalOperationEnum.AndOperation)

                    .AddSelectParameter("ScheduledPaymentDate", Value1, ParamTestEnum.GreaterThanOrEqual, , , 2)
                    .AddSelectParameter("ScheduledPaymentDate", Value2, ParamTestEnum.LessThanOrEqual, , , 2)
                    .AddSelectParameter("Transactions.TransactionID", Value3, ParamTestEnum.InList, , , 1)

                    .AddSelectGroup(3, 0, clDatabase.SearchParameterGroup.LogicalOperationEnum.OrOperation)
                    .AddSelectParameter("PrimaryEntityID", Value4, , , , 3)
                    .AddSelectParameter("SecEntityID", Value4, , , , 3)

                    .DBSelectQuery(ClearRecords, _ds, Adapter)

                Case DBFindEnum.RemittedTaggedTransactions
                    .AddJoinParameter("Transactions.TransactionID", "TransactionDetails.TransactionID")
                    ' Tagged transactions of any type that are already remitted (RemittanceTransID
                    ' above 0), cleared and not voided.
                    .AddSelectParameter("TransactionDetails.RemittanceTransID", 0, ParamTestEnum.GreaterThan)
                    .AddSelectParameter("IsVoided", 0)
                    .AddSelectParameter("IsCleared", 1)
                    .AddSelectParameter("Tag", 0, ParamTestEnum.GreaterThan)
                    .DBSelectQuery(ClearRecords, _ds, Adapter)


                Case DBFindEnum.AllActiveAddsToResidents
                    ' The Entities join on PrimaryEntityID lets EntityGroup limit the not-voided
                    ' Add rows to the Resident group.
                    .AddJoinParameter("Transactions.PrimaryEntityID", "Entities.EntityID")
                    .AddSelectParameter("TransactionType", Transaction.TransactionType.Add)
                    .AddSelectParameter("IsVoided", 0)
                    .AddSelectParameter("Entities.EntityGroup", FinancialEntity.EntityGroupEnum.Resident)
                    .DBSelectQuery(ClearRecords, _ds, Adapter)


                Case DBFindEnum.AllActiveHoldReleases
                    .AddSelectParameter("TransactionType", Transaction.TransactionType.HeldFundsRelease)
                    .AddSelectParameter("DatePosted", Value1, ParamTestEnum.GreaterThanOrEqual)
                    .AddSelectParameter("DatePosted", Value2, ParamTestEnum.LessThanOrEqual)
                    .AddSelectParameter("IsVoided", 0)
                    .DBSelectQuery(ClearRecords, _ds, Adapter)


                Case DBFindEnum.AllActiveFundCredits
                    ' This join uses SecEntityID instead, so it keeps not-voided bills whose
                    ' secondary entity is in the Resident group.
                    .AddJoinParameter("Transactions.SecEntityID", "Entities.EntityID")
                    .AddSelectParameter("TransactionType", Transaction.TransactionType.Bill)
                    .AddSelectParameter("IsVoided", 0)
                    .AddSelectParameter("Entities.EntityGroup", FinancialEntity.EntityGroupEnum.Resident)
                    .DBSelectQuery(ClearRecords, _ds, Adapter)

                Case DBFindEnum.UnclearedBillsByPrimaryAndSecEntities
                    .AddSelectParameter("TransactionType", Transaction.TransactionType.Bill)
                    .AddSelectParameter("PrimaryEntityID", Value1)
                    .AddSelectParameter("SecEntityID", Value2)
                    ' Uncleared, not-voided bills between the two entities, sorted by
                    ' CollectPriority and then DatePosted, both ascending.
                    .AddSelectParameter("CollectPriority", 0, ParamTestEnum.NoTest, OrderCriteriaEnum.Ascending)
                    .AddSelectParameter("DatePosted", 0, ParamTestEnum.NoTest, OrderCriteriaEnum.Ascending)
                    .AddSelectParameter("IsVoided", 0)
                    .AddSelectParameter("IsCleared", 0)
                    .DBSelectQuery(ClearRecords, _ds, Adapter)

                Case DBFindEnum.AllVoidTransactions
                    ' GetVoidTypesInList supplies the InList string of type codes. No other filter
                    ' is added, so every matching row in the table is loaded.
                    .AddSelectParameter("TransactionType", GetVoidTypesInList, ParamTestEnum.InList)
                    .DBSelectQuery(ClearRecords, _ds, Adapter)

                Case DBFindEnum.ByTransactionType
                    ' Value1 is a single TransactionType code, with no other condition.
                    .AddSelectParameter("TransactionType", Value1)
                    .DBSelectQuery(ClearRecords, _ds, Adapter)

                Case DBFindEnum.ActiveDepositsByEntityByDate
                    .AddSelectParameter("IsVoided", 0)

                    ' Group 1 (OR, top level) holds Add, ACHDeposit and group 2. Group 2 (AND)
                    ' holds Bill and group 3. Group 3, created with the default operator, lists
                    ' six AddType values. Group 4 (OR) matches Value1 on either entity side. A row
                    ' therefore qualifies as an Add, an ACHDeposit, or a Bill whose AddType
                    ' satisfies group 3.
                    .AddSelectGroup(1, 0, clDatabase.SearchParameterGroup.LogicalOperationEnum.OrOperation)
                    .AddSelectGroup(2, 1, LogicalOperationEnum.AndOperation)
                    .AddSelectGroup(3, 2)
                    .AddSelectGroup(4, 0, clDatabase.SearchParameterGroup.LogicalOperationEnum.OrOperation)

                    .AddSelectParameter("TransactionType", Transaction.TransactionType.Add, , , , 1)
                    .AddSelectParameter("TransactionType", Transaction.TransactionType.ACHDeposit, , , , 1)
                    .AddSelectParameter("TransactionType", Transaction.TransactionType.Bill, , , , 2)
                    .AddSelectParameter("AddType", Transaction.BillTypeEnum.GiftCardDeposit, , , , 3)
                    .AddSelectParameter("AddType", Transaction.BillTypeEnum.ICSKioskDeposit, , , , 3)
                    .AddSelectParameter("AddType", Transaction.BillTypeEnum.CommissaryCashDeposit, , , , 3)
                    .AddSelectParameter("AddType", Transaction.BillTypeEnum.ACECashlessDeposit, , , , 3)
                    .AddSelectParameter("AddType", Transaction.BillTypeEnum.TelmateKiosk, , , , 3)
                    .AddSelectParameter("AddType", Transaction.BillTypeEnum.ExternalDeposit, , , , 3)

                    .AddSelectParameter("PrimaryEntityID", Value1, , , , 4)
                    .AddSelectParameter("SecEntityID", Value1, , , , 4)

                    ' Results are sorted by DatePosted ascending, and voided rows are excluded at
                    ' the top level.
                    .AddSelectParameter("DatePosted", 0, ParamTestEnum.NoTest, OrderCriteriaEnum.Ascending)
                    .DBSelectQuery(ClearRecords, _ds, Adapter)


                Case DBFindEnum.AllResidentACHDepositsInCashDrawerList
                    .AddSelectGroup(1, 0, clDatabase.SearchParameterGroup.LogicalOperationEnum.OrOperation)

                    ' The Entities join provides EntityGroup, tested against the literal 4. In
                    ' this branch BankAccountID carries its table name, and the same
                    ' positive-or-list rule for Value1 applies as in the cash drawer branches.
                    .AddJoinParameter("Transactions.PrimaryEntityID", "Entities.EntityID")
                    .AddSelectParameter("Entities.EntityGroup", 4)
                    .AddSelectParameter("TransactionType", Transaction.TransactionType.ACHDeposit, , , , 1)
                    .AddSelectParameter("TransactionType", Transaction.TransactionType.ACHDepositVoid, , , , 1)
                    If Value1 > 0 Then
                        .AddSelectParameter("Transactions.BankAccountID", Value1)
                    Else
                        .AddSelectParameter("Transactions.BankAccountID", Globals.GlobalSettings.BankAccounts.MakeBankAccountListString, ParamTestEnum.InList)
                    End If
                    .AddSelectParameter("CashDrawerID", Value2, ParamTestEnum.InList)
                    .DBSelectQuery(ClearRecords, _ds, Adapter)

                Case DBFindEnum.ByTransactionTypeByDateBySubType
                    ' Value1 is the type, Value2 the SubType from the joined detail row, and
                    ' Value3 to Value4 the inclusive DatePosted range.
                    .AddJoinParameter("Transactions.TransactionID", "TransactionDetails.TransactionID")
                    .AddSelectParameter("TransactionType", Value1)
                    .AddSelectParameter("SubType", Value2)
                    .AddSelectParameter("DatePosted", Value3, ParamTestEnum.GreaterThanOrEqual)
                    .AddSelectParameter("DatePosted", Value4, ParamTestEnum.LessThanOrEqual)
                    .DBSelectQuery(ClearRecords, _ds, Adapter)

                Case DBFindEnum.UnclearedBillsByPrimaryEntityIDAndWriteAmount
                    .AddSelectParameter("TransactionType", Transaction.TransactionType.Bill)
                    .AddSelectParameter("IsCleared", 0)
                    .AddSelectParameter("PrimaryEntityID", Value1)
                    ' Uncleared bills for primary entity Value1 whose WriteAmount equals Value2
                    ' exactly. Voided rows are not excluded.
                    .AddSelectParameter("WriteAmount", Value2)
                    .DBSelectQuery(ClearRecords, _ds, Adapter)

                Case DBFindEnum.DebtTransfersByParentList
                    ' Value1 is a list of TransactionID values, limited to secondary entity
                    ' Value2, with no type filter.
                    .AddSelectParameter("TransactionID", Value1, ParamTestEnum.InList)
                    .AddSelectParameter("SecEntityID", Value2)
                    .DBSelectQuery(ClearRecords, _ds, Adapter)

                Case DBFindEnum.MergedTRIPDebts
                    .AddSelectParameter("PrimaryEntityID", Value1)
                    .AddSelectParameter("SecEntityID", Value2)
                    .AddSelectParameter("TransactionType", Transaction.TransactionType.Bill)
                    ' Bills between the two entities whose WriteAmount equals Value3. Voided rows
                    ' are not excluded.
                    .AddSelectParameter("WriteAmount", Value3)
                    .DBSelectQuery(ClearRecords, _ds, Adapter)

                Case DBFindEnum.TransactionsWithoutDetailTop
                    ' Only transactions that have no TransactionDetails row, with PrimaryEntityID
                    ' below Value1, AddType Value2 and type Value3. CInt(Value4) becomes the row
                    ' count and throws if Value4 cannot convert to an Integer.
                    .AddSelectParameter("TransactionID NOT IN (SELECT TransactionID FROM TransactionDetails)", 0, ParamTestEnum.Passthrough)

                    .AddSelectParameter("PrimaryEntityID", Value1, ParamTestEnum.LessThan)
                    .AddSelectParameter("AddType", Value2)
                    .AddSelectParameter("TransactionType", Value3)
                    .DBSelectQuery(ClearRecords, _ds, Adapter, CInt(Value4))


                Case DBFindEnum.TransactionsWithoutDetailMultiFacTop
                    .AddSelectParameter("TransactionID NOT IN (SELECT TransactionID FROM TransactionDetails)", 0, ParamTestEnum.Passthrough)

                    ' The same search, but the Value1 list excludes primary entities instead of
                    ' bounding them.
                    .AddSelectParameter("PrimaryEntityID", Value1, ParamTestEnum.NotInList)
                    .AddSelectParameter("AddType", Value2)
                    .AddSelectParameter("TransactionType", Value3)
                    .DBSelectQuery(ClearRecords, _ds, Adapter, CInt(Value4))

                Case DBFindEnum.ActiveVendingTransHoldsByVendingID
                    ' Joining InterfaceMappings on Mapping2ID ties each hold to its mapping row.
                    ' Mapping1ID is then matched to Value2, and InterfaceType to
                    ' VendingMachineHold.
                    .AddJoinParameter("Transactions.TransactionID", "InterfaceMappings.Mapping2ID")
                    .AddSelectParameter("TransactionType", Transaction.TransactionType.HeldFundsXFER)
                    .AddSelectParameter("AddType", Transaction.TransactionHoldTypes.VendingHold)
                    .AddSelectParameter("PrimaryEntityID", Value1)

                    .AddSelectParameter("InterfaceMappings.InterfaceType", InterfaceMapping.InterfaceTypes.VendingMachineHold)
                    .AddSelectParameter("InterfaceMappings.Mapping1ID", Value2)

                    .AddSelectParameter("DateWritten", 0, ParamTestEnum.NoTest, OrderCriteriaEnum.Ascending)
                    .AddSelectParameter("IsVoided", 0)
                    ' The passthrough drops any hold already named as OrigTransactionID by a
                    ' not-voided transaction of the literal type 24300. The remaining holds are
                    ' sorted by DateWritten.
                    .AddSelectParameter(" TransactionID NOT IN (SELECT OrigTransactionID FROM Transactions WHERE TransactionType = " & 24300 & " AND IsVoided = 0)", 0, ParamTestEnum.Passthrough)
                    ' True is passed to DBSelectQuery here whatever ClearRecords holds, while the
                    ' Me.Clear at the top still followed ClearRecords.
                    .DBSelectQuery(True, _ds, Adapter)

                Case DBFindEnum.ChildTransactions_WithPrimaryOrSecEntity_DateWrittenDesc
                    .AddSelectGroup(1, 0, clDatabase.SearchParameterGroup.LogicalOperationEnum.OrOperation)
                    ' ParentTransactionID must be in the Value1 list at the top level, while group
                    ' 1 ORs Value2 as primary or secondary entity. The sort is DateWritten
                    ' ascending, and DBSelectQuery again gets True.
                    .AddSelectParameter("ParentTransactionID", Value1, ParamTestEnum.InList)
                    .AddSelectParameter("PrimaryEntityID", Value2, , , , 1)
                    .AddSelectParameter("SecEntityID", Value2, , , , 1)

                    .AddSelectParameter("DateWritten", "", ParamTestEnum.NoTest, OrderCriteriaEnum.Ascending)

                    .DBSelectQuery(True, _ds, Adapter)


                Case DBFindEnum.UnprintedChecks
                    .AddJoinParameter("Transactions.TransactionID", "TransactionDetails.TransactionID")
                    ' When Value2 is True, checks whose detail CheckPrintedDateTime is null are
                    ' selected. Any other value selects those holding the fixed date literal
                    ' instead.
                    If Value2 = True Then
                        .AddSelectParameter("TransactionDetails.CheckPrintedDateTime", Nothing, ParamTestEnum.Null)
                    Else
                        .AddSelectParameter("TransactionDetails.CheckPrintedDateTime", #1/1/1900#)
                    End If
                    .AddSelectParameter("TransactionType", Transaction.TransactionType.Check)
                    .AddSelectParameter("IsVoided", 0)
                    .AddSelectParameter("IsCleared", 0)
                    ' Unlike the cash drawer branches, a Value1 of zero or less adds no bank
                    ' account filter, so checks from every account are returned.
                    If Value1 > 0 Then
                        .AddSelectParameter("BankAccountID", Value1)
                    End If
                    ' Uncleared, not-voided checks, sorted by check number ascending.
                    .AddSelectParameter("checknumber", 0, ParamTestEnum.NoTest, OrderCriteriaEnum.Ascending)
                    ' The row limit applies only when Value4 is a boxed Integer above zero.
                    ' Nothing fails the TypeOf test, so the comparison never sees it, and a Long
                    ' such as 5L also falls through to the unlimited query.
                    If TypeOf Value4 Is Integer AndAlso Value4 IsNot Nothing AndAlso Value4 > 0 Then
                        .DBSelectQuery(ClearRecords, _ds, Adapter, CInt(Value4))
                    Else
                        .DBSelectQuery(ClearRecords, _ds, Adapter)
                    End If

                Case DBFindEnum.AllChecksWithNullPrintDate
                    ' The passthrough keeps checks that have no TransactionDetails row at all,
                    ' sorted by check number. No void or cleared filter is added.
                    .AddSelectParameter("TransactionID NOT IN (SELECT TransactionID FROM TransactionDetails)", 0, ParamTestEnum.Passthrough)
                    .AddSelectParameter("TransactionType", Transaction.TransactionType.Check)
                    .AddSelectParameter("checknumber", 0, ParamTestEnum.NoTest, OrderCriteriaEnum.Ascending)
                    If TypeOf Value4 Is Integer AndAlso Value4 IsNot Nothing AndAlso Value4 > 0 Then
                        .DBSelectQuery(ClearRecords, _ds, Adapter, CInt(Value4))
                    Else
                        .DBSelectQuery(ClearRecords, _ds, Adapter)
                    End If

                Case DBFindEnum.BillPaymentsAndVoidsInvolvingEntityID
                    ' Group 1 matches Value1 on either entity side, and group 2 ORs BillPayment
                    ' with BillPaymentVoid. No IsVoided filter is added.
                    .AddSelectGroup(1, 0, clDatabase.SearchParameterGroup.LogicalOperationEnum.OrOperation)
                    .AddSelectParameter("PrimaryEntityID", Value1, , , , 1)
                    .AddSelectParameter("SecEntityID", Value1, , , , 1)
                    .AddSelectGroup(2, 0, clDatabase.SearchParameterGroup.LogicalOperationEnum.OrOperation)
                    .AddSelectParameter("TransactionType", Transaction.TransactionType.BillPayment, , , , 2)
                    .AddSelectParameter("TransactionType", Transaction.TransactionType.BillPaymentVoid, , , , 2)
                    ' This parameter keeps rows with DateWritten strictly after Value2 and also
                    ' sorts by it ascending. Any Value4 limit then keeps the earliest rows after
                    ' that point.
                    .AddSelectParameter("DateWritten", Value2, ParamTestEnum.GreaterThan, OrderCriteriaEnum.Ascending)

                    If TypeOf Value4 Is Integer AndAlso Value4 IsNot Nothing AndAlso Value4 > 0 Then
                        .DBSelectQuery(ClearRecords, _ds, Adapter, CInt(Value4))
                    Else
                        .DBSelectQuery(ClearRecords, _ds, Adapter)
                    End If


                Case DBFindEnum.ForfeituresCollectedSinceLastDisbursement
                    ' The passthrough keeps payments whose detail row has a positive ForfeitureID.
                    ' SecEntityID must be Value1, and DateWritten must be strictly after Value2.
                    .AddSelectParameter("TransactionID in (SELECT TransactionID from TransactionDetails WHERE ForfeitureID > 0)", 0, ParamTestEnum.Passthrough)
                    .AddSelectParameter("SecEntityID", Value1)
                    .AddSelectParameter("TransactionType", Transaction.TransactionType.BillPayment)
                    .AddSelectParameter("DateWritten", Value2, ParamTestEnum.GreaterThan, OrderCriteriaEnum.Ascending)
                    ' The IsVoided 0 test also carries an ascending sort, added after the
                    ' DateWritten one.
                    .AddSelectParameter("IsVoided", 0, , OrderCriteriaEnum.Ascending)
                    If TypeOf Value4 Is Integer AndAlso Value4 IsNot Nothing AndAlso Value4 > 0 Then
                        .DBSelectQuery(ClearRecords, _ds, Adapter, CInt(Value4))
                    Else
                        .DBSelectQuery(ClearRecords, _ds, Adapter)
                    End If


                Case DBFindEnum.TransactionsForfeitureIDInListAndType
                    .AddJoinParameter("Transactions.TransactionID", "TransactionDetails.TransactionID")
                    ' Forfeiture IDs (Value1) and bank accounts (Value3) both arrive as list
                    ' strings, with one TransactionType in Value2.
                    .AddSelectParameter("TransactionDetails.ForfeitureID", Value1, ParamTestEnum.InList)
                    .AddSelectParameter("TransactionType", Value2)
                    .AddSelectParameter("BankAccountID", Value3, ParamTestEnum.InList)
                    ' The table prefix is needed because both joined tables have a TransactionID
                    ' column, as the join above shows. The newest TransactionID comes first.
                    .AddSelectParameter("Transactions.TransactionID", 0, ParamTestEnum.NoTest, OrderCriteriaEnum.Descending)
                    .DBSelectQuery(ClearRecords, _ds, Adapter)

                Case DBFindEnum.BillsByBillTypeAndEntityID
                    ' Bills of AddType Value1 for primary entity Value2, posted from Value3 to
                    ' Value4. The next branch is the same but matches the secondary entity.
                    .AddSelectParameter("TransactionType", Transaction.TransactionType.Bill)
                    .AddSelectParameter("AddType", Value1)
                    .AddSelectParameter("PrimaryEntityID", Value2)
                    .AddSelectParameter("DatePosted", Value3, ParamTestEnum.GreaterThanOrEqual)
                    .AddSelectParameter("DatePosted", Value4, ParamTestEnum.LessThanOrEqual)
                    .DBSelectQuery(ClearRecords, _ds, Adapter)
                Case DBFindEnum.BillsByBillTypeAndSecEntityID
                    .AddSelectParameter("TransactionType", Transaction.TransactionType.Bill)
                    .AddSelectParameter("AddType", Value1)
                    .AddSelectParameter("SecEntityID", Value2)
                    .AddSelectParameter("DatePosted", Value3, ParamTestEnum.GreaterThanOrEqual)
                    .AddSelectParameter("DatePosted", Value4, ParamTestEnum.LessThanOrEqual)
                    .DBSelectQuery(ClearRecords, _ds, Adapter)
                Case DBFindEnum.LoadActiveValidTransactionsForSite
                    ' The fund's live transactions, on either side, posted from Value2 to Value3.
                    .AddSelectGroup(1, 0, clDatabase.SearchParameterGroup.LogicalOperationEnum.OrOperation)
                    .AddSelectParameter("PrimaryEntityID", Value1, , , , 1)
                    .AddSelectParameter("SecEntityID", Value1, , , , 1)
                    .AddSelectParameter("IsVoided", 0)
                    .AddSelectParameter("DatePosted", Value2, ParamTestEnum.GreaterThanOrEqual)
                    .AddSelectParameter("DatePosted", Value3, ParamTestEnum.LessThanOrEqual)
                    .DBSelectQuery(ClearRecords, _ds, Adapter)

                Case DBFindEnum.DebtsByDateRange
                    ' Resident debt handed to the collection agency, posted from Value2 to Value3.
                    ' Callers that stage the dates through the longer overload pass zeros here.
                    .AddSelectParameter("TransactionType", Transaction.TransactionType.ResidentDebtTransfer)
                    .AddSelectParameter("IsVoided", 0)
                    ' TypeOf ... Is Date makes each bound optional. A Date adds the bound, while a
                    ' 0 or Nothing adds no condition, so with neither set every not-voided debt
                    ' transfer is loaded.
                    If TypeOf Value2 Is Date Then .AddSelectParameter("DatePosted", Value2, ParamTestEnum.GreaterThanOrEqual)
                    If TypeOf Value3 Is Date Then .AddSelectParameter("DatePosted", Value3, ParamTestEnum.LessThanOrEqual)
                    .DBSelectQuery(ClearRecords, _ds, Adapter)

                ' Types with one value go to DBFindSingle. If ClearRecords was True, the collection
                ' has already been emptied by the time an unknown type throws.
                Case DBFindEnum.PeriodCloses
                    ' Every PeriodClose row, voided ones included, with no ordering.
                    .AddSelectParameter("TransactionType", Transaction.TransactionType.PeriodClose)
                    .DBSelectQuery(ClearRecords, _ds, Adapter)

                Case DBFindEnum.EntityMoneyReceipts
                    ' The money received into the account (Value1 is its EntityID), not voided.
                    .AddSelectParameter("PrimaryEntityID", Value1)
                    .AddSelectParameter("TransactionType", Transaction.TransactionType.Add)
                    .AddSelectParameter("IsVoided", 0)
                    .DBSelectQuery(ClearRecords, _ds, Adapter)

                Case Else
                    ' AndAlso stops at the first finder that returns True, so a kind handled by
                    ' more than one of them is served by the earliest in this order. DBFindSingle
                    ' receives only Value1, while the other three get all four values; all of them
                    ' get the same ClearRecords and adapter.
                    If Not DBFindSingle(ClearRecords, Type, Value1, Adapter) AndAlso Not DBFindBanking(ClearRecords, Type, Value1, Value2, Value3, Value4, Adapter) AndAlso Not DBFindResidents(ClearRecords, Type, Value1, Value2, Value3, Value4, Adapter) AndAlso Not DBFindCommissary(ClearRecords, Type, Value1, Value2, Value3, Value4, Adapter) Then Throw New Exception("Unhandled Multiple Parameter Database Query")
            End Select
        End With

        ' Each dependent list is reloaded only if it already exists, so lists never created stay
        ' Nothing and cause no extra load. This runs after every branch that did not throw,
        ' including the fallback finders.
        If _Details IsNot Nothing Then
            LoadDetailList()
        End If
        If _DisburseDetails IsNot Nothing Then
            LoadDisburseDetailList()
        End If
        If _RemittanceDetails IsNot Nothing Then
            LoadRemittanceDetailList()
        End If

    End Function

End Class
