' Counts, sums and loads rows of the Transactions table for a transaction collection. The shared
' DBCount and DBSum methods add date-range, type and entity tests to the shared
' GlobalSettings.Database object and then return a single aggregate. The instance finders load
' matching rows into the collection's data set _ds. Every criterion must be added before the final
' query call, since that call runs against whatever the shared object holds at that point. One
' finder builds its own SqlCommand and swaps it into the shared adapter for a moment. Detail lists
' live in fields declared in a second partial block and are read through properties.
Imports libLockdown.Customer
Imports libLockdown.Sentence

Partial Public Class TransactionList
    Inherits TableCollectionBase(Of Transaction)

    ''' <summary>
    ''' Gives read-only access to the detail list held in _Details. The property never creates or
    ''' replaces that list.
    ''' </summary>
    Public ReadOnly Property Details() As TransactionDetailList
        Get
            Return _Details
        End Get
    End Property
    ''' <summary>
    ''' Typed as Object even though the field behind it is a TransactionDetailList, so callers must
    ''' cast it to use list members.
    ''' </summary>
    Public ReadOnly Property DisburseDetailList() As Object
        Get
            Return _DisburseDetails
        End Get
    End Property

    ''' <summary>
    ''' Builds a Transaction bound to this collection's data set _ds, so the new row is created
    ''' against the same tables the finders fill.
    ''' </summary>
    Public Function NewTransaction() As Transaction
        Return New Transaction(_ds)
    End Function
    ''' <summary>
    ''' Counts TransactionID values in DatePosted between StartDate and EndDate, both ends
    ''' inclusive. Value1 and Value2 mean different things for each Type. No Case Else exists, so
    ''' any other Type returns the Integer default of 0 without running a query.
    ''' </summary>
    Public Shared Function DBCount(Type As DBCountEnum, Value1 As Object, Value2 As Object, StartDate As Date, EndDate As Date) As Integer
        Dim DbAdptr As IDbDataAdapter = GlobalSettings.Database.TableAdapters.Transactions.DataAdapter
        Dim db As clDatabase.Database = GlobalSettings.Database

        ' The two DatePosted tests are added before the Select Case, so every counted case is
        ' limited to the date range.
        db.AddSelectParameter("DatePosted", StartDate, clDatabase.SearchParameter.ParamTestEnum.GreaterThanOrEqual)
        db.AddSelectParameter("DatePosted", EndDate, clDatabase.SearchParameter.ParamTestEnum.LessThanOrEqual)

        Select Case Type
            Case DBCountEnum.IndigentEligibleCommissaryPurchases
                ' Creates an OR group 1 under the top level, with an AND group 2 nested inside it.
                ' The trailing 1 or 2 on the following tests puts each test into one of these
                ' groups.
                db.AddSelectGroup(1, 0, clDatabase.SearchParameterGroup.LogicalOperationEnum.OrOperation)
                db.AddSelectGroup(2, 1, clDatabase.SearchParameterGroup.LogicalOperationEnum.AndOperation)

                ' Taken together, these give (Bill AND SecEntityID = Value2) OR
                ' CollectAllowanceDisburse.
                db.AddSelectParameter("TransactionType", Transaction.TransactionType.Bill, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 2)
                db.AddSelectParameter("SecEntityID", Value2, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 2)
                db.AddSelectParameter("TransactionType", Transaction.TransactionType.CollectAllowanceDisburse, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 1)
                ' These have no group number, so they apply to every row. Both branches of the OR
                ' group are limited to entity Value1 and to rows that are not voided.
                db.AddSelectParameter("PrimaryEntityID", Value1, clDatabase.SearchParameter.ParamTestEnum.Equal)
                db.AddSelectParameter("IsVoided", 0, clDatabase.SearchParameter.ParamTestEnum.Equal)

                ' Counts every type of Bill row tied to invoice Value1 in the range. Voided rows
                ' are not filtered out here.
                Return db.DBCountQuery(DbAdptr, "TransactionID")
            Case DBCountEnum.BillsByInvoiceID
                db.AddSelectParameter("TransactionType", Transaction.TransactionType.Bill, clDatabase.SearchParameter.ParamTestEnum.Equal)
                db.AddSelectParameter("InvoiceID", Value1, clDatabase.SearchParameter.ParamTestEnum.Equal)
                Return db.DBCountQuery(DbAdptr, "TransactionID")
            ' Value1 is the parent transaction. This counts Bond-type bills hanging under it.
            Case DBCountEnum.BondPaymentByChildID
                db.AddSelectParameter("TransactionType", Transaction.TransactionType.Bill, clDatabase.SearchParameter.ParamTestEnum.Equal)
                db.AddSelectParameter("AddType", Transaction.BillTypeEnum.Bond, clDatabase.SearchParameter.ParamTestEnum.Equal)
                db.AddSelectParameter("ParentTransactionID", Value1, clDatabase.SearchParameter.ParamTestEnum.Equal)
                Return db.DBCountQuery(DbAdptr, "TransactionID")
        End Select

    End Function
    ''' <summary>
    ''' Returns one sum over the Transactions rows in the date range, chosen by Type. It holds the
    ''' same shared-object rule as DBCount, and any Type not listed returns 0. The result is an
    ''' Integer, so the summed column value is converted on return.
    ''' </summary>
    Public Shared Function DBSum(Type As DBSumEnum, Value1 As Object, Value2 As Object, Value3 As Object, StartDate As Date, EndDate As Date) As Integer
        Dim DbAdptr As IDbDataAdapter = GlobalSettings.Database.TableAdapters.Transactions.DataAdapter
        Dim db As clDatabase.Database = GlobalSettings.Database


        ' This date window applies to every case below, including the ones that filter only by
        ' AutoTransactionID.
        db.AddSelectParameter("DatePosted", StartDate, clDatabase.SearchParameter.ParamTestEnum.GreaterThanOrEqual)
        db.AddSelectParameter("DatePosted", EndDate, clDatabase.SearchParameter.ParamTestEnum.LessThanOrEqual)

        Select Case Type
            ' WriteAmount and ClrAmount sum all rows for entity Value1 in range, with no type or
            ' voided filter.
            Case DBSumEnum.WriteAmount
                db.AddSelectParameter("PrimaryEntityID", Value1, clDatabase.SearchParameter.ParamTestEnum.Equal)
                Return db.DBSumQuery(DbAdptr, "WriteAmount")

            Case DBSumEnum.ClrAmount
                db.AddSelectParameter("PrimaryEntityID", Value1, clDatabase.SearchParameter.ParamTestEnum.Equal)
                Return db.DBSumQuery(DbAdptr, "ClrAmount")

            ' Sums the balance left on each bill. For example, a bill written for 50 with 20
            ' cleared adds 30. Voided bills are left out.
            Case DBSumEnum.UnpaidDebt
                db.AddSelectParameter("PrimaryEntityID", Value1, clDatabase.SearchParameter.ParamTestEnum.Equal)
                db.AddSelectParameter("TransactionType", Transaction.TransactionType.Bill, clDatabase.SearchParameter.ParamTestEnum.Equal)
                db.AddSelectParameter("IsVoided", 0, clDatabase.SearchParameter.ParamTestEnum.Equal)

                Return db.DBSumQuery(DbAdptr, "WriteAmount - ClrAmount")

            ' Uses the same per-row expression as UnpaidDebt, but keyed only on AutoTransactionID
            ' Value1, with no type or voided test.
            Case DBSumEnum.UnpaidAutoTransID
                db.AddSelectParameter("AutoTransactionID", Value1, clDatabase.SearchParameter.ParamTestEnum.Equal)
                Return db.DBSumQuery(DbAdptr, "WriteAmount - ClrAmount")

            Case DBSumEnum.AutoTransID
                db.AddSelectParameter("AutoTransactionID", Value1, clDatabase.SearchParameter.ParamTestEnum.Equal)
                Return db.DBSumQuery(DbAdptr, "WriteAmount")

            ' Receipts are non-voided Add rows for entity Value1, summed by cleared amount.
            Case DBSumEnum.MoneyReceipts
                db.AddSelectParameter("PrimaryEntityID", Value1, clDatabase.SearchParameter.ParamTestEnum.Equal)
                db.AddSelectParameter("TransactionType", Transaction.TransactionType.Add, clDatabase.SearchParameter.ParamTestEnum.Equal)
                db.AddSelectParameter("IsVoided", 0, clDatabase.SearchParameter.ParamTestEnum.Equal)

                Return db.DBSumQuery(DbAdptr, "ClrAmount")

            ' Matches by SecEntityID, not PrimaryEntityID, so Value1 here is the entity on the
            ' second side of the bill.
            Case DBSumEnum.FundCreditsIncludeGCs
                db.AddSelectParameter("SecEntityID", Value1, clDatabase.SearchParameter.ParamTestEnum.Equal)
                db.AddSelectParameter("TransactionType", Transaction.TransactionType.Bill, clDatabase.SearchParameter.ParamTestEnum.Equal)
                db.AddSelectParameter("IsVoided", 0, clDatabase.SearchParameter.ParamTestEnum.Equal)

                Return db.DBSumQuery(DbAdptr, "ClrAmount")

            ' Differs from FundCreditsIncludeGCs only by excluding rows whose PrimaryEntityID is
            ' the configured gift-card entity. GiftCards below takes the opposite test.
            Case DBSumEnum.FundCreditsExcludeGCs
                db.AddSelectParameter("SecEntityID", Value1, clDatabase.SearchParameter.ParamTestEnum.Equal)
                db.AddSelectParameter("PrimaryEntityID", GlobalSettings.UserOptions.GiftCardEntityID, clDatabase.SearchParameter.ParamTestEnum.NotEqual)
                db.AddSelectParameter("TransactionType", Transaction.TransactionType.Bill, clDatabase.SearchParameter.ParamTestEnum.Equal)
                db.AddSelectParameter("IsVoided", 0, clDatabase.SearchParameter.ParamTestEnum.Equal)

                Return db.DBSumQuery(DbAdptr, "ClrAmount")

            Case DBSumEnum.GiftCards
                db.AddSelectParameter("PrimaryEntityID", GlobalSettings.UserOptions.GiftCardEntityID, clDatabase.SearchParameter.ParamTestEnum.Equal)
                db.AddSelectParameter("SecEntityID", Value1, clDatabase.SearchParameter.ParamTestEnum.Equal)
                db.AddSelectParameter("TransactionType", Transaction.TransactionType.Bill, clDatabase.SearchParameter.ParamTestEnum.Equal)
                db.AddSelectParameter("IsVoided", 0, clDatabase.SearchParameter.ParamTestEnum.Equal)

                Return db.DBSumQuery(DbAdptr, "ClrAmount")

            ' Only counts releases whose TransactionID is greater than Value2, so a caller can sum
            ' just the releases recorded after a known transaction.
            Case DBSumEnum.HoldReleasesAsMoneyReceipts
                db.AddSelectParameter("TransactionType", Transaction.TransactionType.HeldFundsRelease, clDatabase.SearchParameter.ParamTestEnum.Equal)
                db.AddSelectParameter("PrimaryEntityID", Value1, clDatabase.SearchParameter.ParamTestEnum.Equal)
                db.AddSelectParameter("TransactionID", Value2, clDatabase.SearchParameter.ParamTestEnum.GreaterThan)
                db.AddSelectParameter("IsVoided", 0, clDatabase.SearchParameter.ParamTestEnum.Equal)

                Return db.DBSumQuery(DbAdptr, "ClrAmount")

            ' Filters on ParentTransactionID greater than Value2 and on type. No entity or voided
            ' test is added.
            Case DBSumEnum.HeldAdds
                db.AddSelectParameter("TransactionType", Transaction.TransactionType.HeldFundsXFER, clDatabase.SearchParameter.ParamTestEnum.Equal)
                db.AddSelectParameter("ParentTransactionID", Value2, clDatabase.SearchParameter.ParamTestEnum.GreaterThan)

                Return db.DBSumQuery(DbAdptr, "ClrAmount")

            Case DBSumEnum.BillsByTagID
                db.AddSelectParameter("TransactionType", Transaction.TransactionType.Bill, clDatabase.SearchParameter.ParamTestEnum.Equal)
                db.AddSelectParameter("Tag", Value1, clDatabase.SearchParameter.ParamTestEnum.Equal)
                db.AddSelectParameter("SecEntityId", Value2, clDatabase.SearchParameter.ParamTestEnum.Equal)
                ' Value3 is used as a Boolean. When it is true, only cleared bills are summed.
                ' When it is false, cleared and uncleared bills are both summed.
                If Value3 Then db.AddSelectParameter("IsCleared", True, clDatabase.SearchParameter.ParamTestEnum.Equal)

                Return db.DBSumQuery(DbAdptr, "ClrAmount")
            ' Joins TransactionDetails so that the banking fee of each row can be subtracted. For
            ' example, ClrAmount 10 with BankingFee 1 adds 9.
            Case DBSumEnum.DebitTimeWithFee
                db.AddJoinParameter("Transactions.TransactionID", "TransactionDetails.TransactionID")
                db.AddSelectParameter("TransactionType", Transaction.TransactionType.Bill, clDatabase.SearchParameter.ParamTestEnum.Equal)
                db.AddSelectParameter("PrimaryEntityID", Value1, clDatabase.SearchParameter.ParamTestEnum.Equal)
                db.AddSelectParameter("SecEntityID", Value2, clDatabase.SearchParameter.ParamTestEnum.Equal)

                Return db.DBSumQuery(DbAdptr, "ClrAmount - TransactionDetails.BankingFee")
            Case DBSumEnum.DebitTimeNoFee
                db.AddSelectParameter("TransactionType", Transaction.TransactionType.Bill, clDatabase.SearchParameter.ParamTestEnum.Equal)
                db.AddSelectParameter("PrimaryEntityID", Value1, clDatabase.SearchParameter.ParamTestEnum.Equal)
                db.AddSelectParameter("SecEntityID", Value2, clDatabase.SearchParameter.ParamTestEnum.Equal)

                Return db.DBSumQuery(DbAdptr, "ClrAmount")

            ' The seven type tests all sit in OR group 1, so a row matches if it has any of these
            ' cash types. The drawer and MoneyCountID tests still apply to all of them.
            Case DBSumEnum.UncountedCashByDrawer
                db.AddSelectGroup(1, 0, clDatabase.SearchParameterGroup.LogicalOperationEnum.OrOperation)
                db.AddSelectParameter("TransactionType", Transaction.TransactionType.Add, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 1)
                db.AddSelectParameter("TransactionType", Transaction.TransactionType.AddVoid, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 1)
                db.AddSelectParameter("TransactionType", Transaction.TransactionType.AddReissue, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 1)
                db.AddSelectParameter("TransactionType", Transaction.TransactionType.CashDisbursement, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 1)
                db.AddSelectParameter("TransactionType", Transaction.TransactionType.CashDisbursementVoid, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 1)
                db.AddSelectParameter("TransactionType", Transaction.TransactionType.CashDisbursementReissue, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 1)
                db.AddSelectParameter("TransactionType", Transaction.TransactionType.PettyCashReceipt, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 1)
                db.AddSelectParameter("CashDrawerID", Value1, clDatabase.SearchParameter.ParamTestEnum.Equal)
                ' Only rows whose MoneyCountID is still 0 are summed.
                db.AddSelectParameter("MoneyCountID", 0, clDatabase.SearchParameter.ParamTestEnum.Equal)
                Return db.DBSumQuery(DbAdptr, "ClrAmount")

        End Select

    End Function
    ''' <summary>
    ''' An overload with no date range. It handles only UncountedCashByDrawer, so it sums every
    ''' matching row ever written for drawer Value1. Every other Type returns 0.
    ''' </summary>
    Public Shared Function DBSum(Type As DBSumEnum, Value1 As Object, Value2 As Object, Value3 As Object) As Integer
        Dim DbAdptr As IDbDataAdapter = GlobalSettings.Database.TableAdapters.Transactions.DataAdapter
        Dim db As clDatabase.Database = GlobalSettings.Database

        Select Case Type
            Case DBSumEnum.UncountedCashByDrawer
                db.AddSelectGroup(1, 0, clDatabase.SearchParameterGroup.LogicalOperationEnum.OrOperation)
                db.AddSelectParameter("TransactionType", Transaction.TransactionType.Add, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 1)
                db.AddSelectParameter("TransactionType", Transaction.TransactionType.AddVoid, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 1)
                db.AddSelectParameter("TransactionType", Transaction.TransactionType.AddReissue, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 1)
                db.AddSelectParameter("TransactionType", Transaction.TransactionType.CashDisbursement, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 1)
                db.AddSelectParameter("TransactionType", Transaction.TransactionType.CashDisbursementVoid, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 1)
                db.AddSelectParameter("TransactionType", Transaction.TransactionType.CashDisbursementReissue, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 1)
                db.AddSelectParameter("TransactionType", Transaction.TransactionType.PettyCashReceipt, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 1)
                db.AddSelectParameter("CashDrawerID", Value1, clDatabase.SearchParameter.ParamTestEnum.Equal)
                db.AddSelectParameter("MoneyCountID", 0, clDatabase.SearchParameter.ParamTestEnum.Equal)
                Return db.DBSumQuery(DbAdptr, "ClrAmount")
        End Select

    End Function
    ''' <summary>
    ''' Loads rows of type Type for entity PrimaryEntityID whose WriteAmount equals Amount exactly
    ''' and that were written in the last five days. Rows land in _ds. No Return is reached, so the
    ''' function gives back Nothing.
    ''' </summary>
    Public Function DBFindRecentTransactions(Type As Transaction.TransactionType, PrimaryEntityID As Long, Amount As Long) As Object
        Dim SelectCmd As System.Data.SqlClient.SqlCommand
        Dim Cmd As New SqlClient.SqlCommand
        Dim DbAdptr As IDbDataAdapter = GlobalSettings.Database.TableAdapters.Transactions.DataAdapter
        ' Existing rows are always cleared first and the row cursor is reset, so only this query's
        ' rows remain.
        Clear()
        _iCurrentRow = 0

        ' The filter is appended to the adapter's own select text. This works only while that text
        ' has no WHERE, GROUP BY or ORDER BY clause of its own.
        Cmd.CommandText = DbAdptr.SelectCommand.CommandText.ToString & " WHERE (TransactionType = @TransactionType) AND (PrimaryEntityID = @PrimaryEntityID) AND (WriteAmount = @WriteAmount) AND (DateWritten > @DateWritten) "
        Cmd.CommandType = DbAdptr.SelectCommand.CommandType
        Cmd.Connection = DbAdptr.SelectCommand.Connection
        Cmd.Transaction = DbAdptr.SelectCommand.Transaction
        Cmd.Parameters.Add(New SqlClient.SqlParameter("@TransactionType", Type))
        Cmd.Parameters.Add(New SqlClient.SqlParameter("@PrimaryEntityID", PrimaryEntityID))
        Cmd.Parameters.Add(New SqlClient.SqlParameter("@WriteAmount", Amount))
        ' Uses a strict greater-than on DateToday minus five days. If DateToday is day 10, a row
        ' written on day 5 itself is not matched.
        Cmd.Parameters.Add(New SqlClient.SqlParameter("@DateWritten", DateAdd(DateInterval.Day, -5, DateToday)))

        ' The shared adapter's command is swapped for a moment. The Finally block puts the
        ' original back even when Fill throws, so later queries through the same adapter are not
        ' left with this WHERE clause.
        SelectCmd = DbAdptr.SelectCommand
        DbAdptr.SelectCommand = Cmd
        Try
            DbAdptr.Fill(_ds)
        Finally
            DbAdptr.SelectCommand = SelectCmd
        End Try
    End Function

    ''' <summary>
    ''' Loads posted, non-voided customer invoices in the date range. Each filter option adds a test
    ''' only for its Exclude or Only value, and any other value leaves that column unfiltered.
    ''' </summary>
    Public Sub DBFindInvoices(ClearRecords As Boolean, StartDate As Date, EndDate As Date, CustomerID As Integer, IndigentOption As IndigentFilter, CollectOption As CollectFilter, CreditOption As CreditFilter, VendingOption As VendingFilter)
        Dim db As clDatabase.Database = GlobalSettings.Database
        Dim DbAdptr As IDbDataAdapter = GlobalSettings.Database.TableAdapters.Transactions.DataAdapter

        ' With ClearRecords false, new rows are merged into the existing ones. The same flag is
        ' passed on to DBSelectQuery below.
        If ClearRecords Then Clear()
        _iCurrentRow = 0

        db.AddSelectParameter("DatePosted", EndDate, clDatabase.SearchParameter.ParamTestEnum.LessThanOrEqual)
        db.AddSelectParameter("DatePosted", StartDate, clDatabase.SearchParameter.ParamTestEnum.GreaterThanOrEqual)

        ' The join is always added, because the indigent, collect and vending tests name
        ' TransactionDetails columns.
        db.AddJoinParameter("Transactions.TransactionID", "TransactionDetails.TransactionID")

        db.AddSelectParameter("TransactionType", Transaction.TransactionType.CustomerInvoice, clDatabase.SearchParameter.ParamTestEnum.Equal)
        db.AddSelectParameter("IsVoided", 0, clDatabase.SearchParameter.ParamTestEnum.Equal)
        db.AddSelectParameter("IsPosted", 1, clDatabase.SearchParameter.ParamTestEnum.Equal)

        ' A CustomerID of 0 or less means all customers.
        If CustomerID > 0 Then db.AddSelectParameter("PrimaryEntityID", CustomerID, clDatabase.SearchParameter.ParamTestEnum.Equal)

        ' Exclude keeps flag 0 and Only keeps flag 1. Any other value adds nothing.
        If IndigentOption = IndigentFilter.Exclude Then db.AddSelectParameter("TransactionDetails.IsIndigent", 0, clDatabase.SearchParameter.ParamTestEnum.Equal)
        If IndigentOption = IndigentFilter.Only Then db.AddSelectParameter("TransactionDetails.IsIndigent", 1, clDatabase.SearchParameter.ParamTestEnum.Equal)

        If CollectOption = CollectFilter.Exclude Then db.AddSelectParameter("TransactionDetails.IsCollect", 0, clDatabase.SearchParameter.ParamTestEnum.Equal)
        If CollectOption = CollectFilter.Only Then db.AddSelectParameter("TransactionDetails.IsCollect", 1, clDatabase.SearchParameter.ParamTestEnum.Equal)

        ' Credits are rows with a negative ClrAmount. Exclude keeps zero and above, and Only keeps
        ' values below zero.
        If CreditOption = CreditFilter.Exclude Then db.AddSelectParameter("ClrAmount", 0, clDatabase.SearchParameter.ParamTestEnum.GreaterThanOrEqual)
        If CreditOption = CreditFilter.Only Then db.AddSelectParameter("ClrAmount", 0, clDatabase.SearchParameter.ParamTestEnum.LessThan)

        ' Exclude uses an OR group so that rows with IsVending equal to 0 and rows where it is
        ' Nothing both stay. Only requires the value 1.
        If VendingOption = VendingFilter.Exclude Then
            db.AddSelectGroup(1, 0, clDatabase.SearchParameterGroup.LogicalOperationEnum.OrOperation)
            db.AddSelectParameter("TransactionDetails.IsVending", 0, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 1)
            db.AddSelectParameter("TransactionDetails.IsVending", Nothing, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 1)
        ElseIf VendingOption = VendingFilter.Only Then
            db.AddSelectParameter("TransactionDetails.IsVending", 1, clDatabase.SearchParameter.ParamTestEnum.Equal)
        End If

        ' Runs the accumulated criteria against the Transactions adapter and fills _ds. All of the
        ' tests above must be added before this call.
        db.DBSelectQuery(ClearRecords, _ds, DbAdptr)

    End Sub

    ''' <summary>
    ''' Loads posted customer invoices in the date range, newest DatePosted first. No voided test is
    ''' made. No Return is reached, so the function gives back Nothing.
    ''' </summary>
    Public Function DBFindAllPostedCustomerInvoicesByDate(ClearRecords As Boolean, StartDate As Date, EndDate As Date) As Object
        Dim db As clDatabase.Database = GlobalSettings.Database
        Dim DbAdptr As IDbDataAdapter = GlobalSettings.Database.TableAdapters.Transactions.DataAdapter

        If ClearRecords Then Clear()
        _iCurrentRow = 0

        db.AddSelectParameter("TransactionType", Transaction.TransactionType.CustomerInvoice, clDatabase.SearchParameter.ParamTestEnum.Equal)
        db.AddSelectParameter("DatePosted", StartDate, clDatabase.SearchParameter.ParamTestEnum.GreaterThanOrEqual)
        db.AddSelectParameter("DatePosted", EndDate, clDatabase.SearchParameter.ParamTestEnum.LessThanOrEqual)
        ' NoTest adds no filter. This parameter only adds a descending sort on DatePosted, and the
        ' value 0 is not compared.
        db.AddSelectParameter("DatePosted", 0, clDatabase.SearchParameter.ParamTestEnum.NoTest, clDatabase.SearchParameter.OrderCriteriaEnum.Descending)
        db.AddSelectParameter("IsPosted", 1, clDatabase.SearchParameter.ParamTestEnum.Equal)

        db.DBSelectQuery(ClearRecords, _ds, DbAdptr)

    End Function


End Class

Partial Class TransactionList


    ''' <summary>
    ''' These lists are held per collection and read through the Details and DisburseDetailList
    ''' properties above. No code shown here assigns them, so they stay Nothing until set elsewhere.
    ''' </summary>
    Private _Details As TransactionDetailList
    Private _DisburseDetails As TransactionDetailList
    Private _RemittanceDetails As TransactionDetailList

End Class
