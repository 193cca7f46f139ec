' Totals, searches and serialises the transactions held in this collection. The total properties
' walk the enumerated transactions and add up WriteAmount or ClrAmount, skipping one optional
' transaction ID. BankDeposit runs inside one database transaction: it creates a deposit row,
' clears each pending money count against it, and feeds each count's child transactions through
' CashDrawerTotals to build the deposit comment. Lookups run a select expression on the underlying
' table and wrap the single matching row, attaching its detail when LoadDetailList has filled
' _Details. The Build*List methods turn the collection into parenthesised IN lists, and the
' Build*Array methods split large collections into chunks by filtering out values already emitted.
Imports libLockdown.clDatabase
Imports System.Text
Imports libLockdown.Transaction
Imports libLockdown.clDatabase.Database
Imports System.ServiceModel
Imports System.Data.SqlClient
Imports System.Web.Services
Imports libLockdown.Data
Imports Newtonsoft

Partial Public Class TransactionList
    Inherits TableCollectionBase(Of Transaction)

    ''' <summary>
    ''' Creates the detail list on first use and then refills it from the database using this list
    ''' and the by-transaction mode. FindByFindType pairs each found row with a detail only once
    ''' this has run.
    ''' </summary>
    Public Sub LoadDetailList()
        If _Details Is Nothing Then _Details = New TransactionDetailList
        _Details.DBFind(Me, TransactionDetailList.DBFindListEnum.ByTransactionID)
    End Sub
    ''' <summary>
    ''' Same lazy creation as LoadDetailList, but fills a separate list using the
    ''' by-disburse-transaction mode.
    ''' </summary>
    Public Sub LoadDisburseDetailList()
        If _DisburseDetails Is Nothing Then _DisburseDetails = New TransactionDetailList
        _DisburseDetails.DBFind(Me, TransactionDetailList.DBFindListEnum.ByDisburseTransactionID)
    End Sub
    ''' <summary>
    ''' Same pattern again, filling the remittance detail list using the by-remittance-transaction
    ''' mode.
    ''' </summary>
    Public Sub LoadRemittanceDetailList()
        If _RemittanceDetails Is Nothing Then _RemittanceDetails = New TransactionDetailList
        _RemittanceDetails.DBFind(Me, TransactionDetailList.DBFindListEnum.ByRemittanceTransactionID)
    End Sub
    ''' <summary>
    ''' Builds a three-column DataSet of display strings for printing or binding. It reads the rows
    ''' of _table directly rather than enumerating the collection.
    ''' </summary>
    Public Function GetDatasetDateCommentAmount() As DataSet
        Dim dsReturn As DataSet = New DataSet
        Dim trans As clDatabase.dsTransactions.TransactionsRow

        dsReturn.Tables.Add("Transactions")
        dsReturn.Tables("Transactions").Columns.Add("DateWritten")
        dsReturn.Tables("Transactions").Columns.Add("CommentOrig")
        dsReturn.Tables("Transactions").Columns.Add("WriteAmount")

        For Each trans In _table.Rows
            Dim drNew As DataRow = dsReturn.Tables("Transactions").NewRow
            ' Month and day only, with no year and no zero padding, so 7 March becomes "3/7".
            drNew("DateWritten") = trans.DateWritten.Month.ToString & "/" & trans.DateWritten.Day.ToString
            drNew("CommentOrig") = trans.CommentOrig
            ' WriteAmount is divided by 100 before formatting. For example, 12345 shows as
            ' "$123.45", -500 as "-$5.00" and 0 as "$0.00".
            drNew("WriteAmount") = (trans.WriteAmount / 100).ToString("$#,##0.00;-$#,##0.00;$0.00")
            dsReturn.Tables("Transactions").Rows.Add(drNew)
        Next

        Return dsReturn
    End Function
    ''' <summary>
    ''' Net effect on a cash drawer. Adds and voided disbursements raise the total, while
    ''' disbursements, reissued disbursements and voided adds lower it. For example, an Add of 5000
    ''' and a CashDisbursement of 1200 give 3800. Any other type throws.
    ''' </summary>
    Public ReadOnly Property TotalCashDrawerAmount(Optional ByVal IgnoreTransactionID As Long = 0) As Long
        Get
            Dim trans As Transaction
            Dim lngTemp As Integer

            For Each trans In Me
                ' With the default of 0, only a transaction whose ID is 0 would be skipped.
                ' Callers pass a real ID to total everything except that one transaction.
                If trans.TransactionID <> IgnoreTransactionID Then
                    Select Case trans.Type
                        Case Transaction.TransactionType.Add, Transaction.TransactionType.AddReissue, Transaction.TransactionType.CashDisbursementVoid
                            lngTemp += trans.WriteAmount
                        Case Transaction.TransactionType.CashDisbursement, Transaction.TransactionType.CashDisbursementReissue
                            lngTemp -= trans.WriteAmount
                        Case Transaction.TransactionType.AddVoid
                            lngTemp -= trans.WriteAmount
                        Case Else
                            ' Reached by any type not listed above, so a mixed list must be
                            ' filtered to cash-drawer types before reading this property.
                            Throw New ApplicationException("Unknown Cash Drawer Transaction Type")
                    End Select
                End If
            Next

            Return lngTemp
        End Get
    End Property
    ''' <summary>
    ''' Plain sum of WriteAmount over the enumerated transactions, leaving out IgnoreTransactionID.
    ''' </summary>
    Public ReadOnly Property TotalWriteAmount(Optional ByVal IgnoreTransactionID As Long = 0) As Long
        Get
            Dim trans As Transaction
            Dim lngTemp As Integer

            For Each trans In Me
                If trans.TransactionID <> IgnoreTransactionID Then lngTemp += trans.WriteAmount
            Next

            Return lngTemp
        End Get
    End Property
    ''' <summary>
    ''' Plain sum of ClrAmount over the enumerated transactions, leaving out IgnoreTransactionID.
    ''' </summary>
    Public ReadOnly Property TotalClrAmount(Optional ByVal IgnoreTransactionID As Long = 0) As Long
        Get
            Dim trans As Transaction
            Dim lngTemp As Integer

            For Each trans In Me
                If trans.TransactionID <> IgnoreTransactionID Then lngTemp += trans.ClrAmount
            Next

            Return lngTemp
        End Get
    End Property
    ''' <summary>
    ''' Compresses the positive AddNumbers into ranges. Sorted input 1,2,3,5,7,8 gives "1-3,5,7-8".
    ''' Each run's first number is written when it starts, and "-last" is added only when the run
    ''' ends on a different number.
    ''' </summary>
    Public Function GetAddsList() As String
        Dim sb As New StringBuilder
        Dim trans As Transaction
        Dim Switch As Boolean
        Dim lngPreviousItem As Long
        Dim boolFoundFirstItem As Boolean
        Dim lngFirstItem As Long
        Dim lngCurItem As Long

        ' The range logic relies on this ascending sort. DeactivateFilter below removes it again
        ' before returning.
        ActivateFilter("", "AddNumber ASC", DataViewRowState.CurrentRows)
        For Each trans In Me
            ' Zero and negative AddNumbers are left out of the list.
            If trans.AddNumber > 0 Then
                If Switch Then
                    ' Any break in the sequence closes the current run. A repeated number also
                    ' counts as a break, so 5,5 yields "5,5".
                    If lngPreviousItem + 1 <> trans.AddNumber Then
                        If lngPreviousItem <> lngFirstItem Then sb.Append("-" & lngPreviousItem.ToString)
                        sb.Append("," & trans.AddNumber.ToString)
                        Switch = True
                        lngFirstItem = trans.AddNumber
                    End If
                    lngPreviousItem = trans.AddNumber
                Else
                    ' First item of the whole list: no leading comma is written, and Switch is set
                    ' so later items take the run-tracking branch.
                    If boolFoundFirstItem Then sb.Append(",") Else boolFoundFirstItem = True
                    sb.Append(trans.AddNumber.ToString)
                    lngPreviousItem = trans.AddNumber
                    lngFirstItem = trans.AddNumber
                    Switch = True
                End If
            End If
        Next
        ' Closes the last open run. In the 1,2,3,5,7,8 example, first is 7 and previous is 8, so
        ' "-8" is appended.
        If Switch Then
            If lngPreviousItem <> lngFirstItem Then sb.Append("-" & lngPreviousItem.ToString)
        End If

        DeactivateFilter()

        Return sb.ToString
    End Function
    ''' <summary>
    ''' Adds each transaction's AdjustAmount into the caller's running totals and widens the
    ''' caller's date range. Nothing is reset, so repeated calls keep accumulating; BankDeposit
    ''' relies on this across several money counts.
    ''' </summary>
    Public Function CashDrawerTotals(ByRef TotalCash As Long, ByRef TotalChecks As Long, ByRef TotalMoneyOrders As Long, ByRef TotalOther As Long, ByRef MinDate As DateTime, ByRef MaxDate As DateTime)
        Dim trans As Transaction

        For Each trans In Me
            Select Case trans.Type
                Case Transaction.TransactionType.Add
                    ' Add transactions are split by how the money arrived. Imports count as Other,
                    ' and any unrecognised add type counts as Cash.
                    Select Case (trans.AddType)
                        Case Transaction.AddTypeEnum.Cash
                            TotalCash += trans.AdjustAmount
                        Case Transaction.AddTypeEnum.Check
                            TotalChecks += trans.AdjustAmount
                        Case Transaction.AddTypeEnum.MoneyOrder
                            TotalMoneyOrders += trans.AdjustAmount
                        Case Transaction.AddTypeEnum.Import
                            TotalOther += trans.AdjustAmount
                        Case Else
                            TotalCash += trans.AdjustAmount
                    End Select
                ' Every non-Add transaction goes to Other.
                Case Else
                    TotalOther += trans.AdjustAmount
            End Select

            ' The range only widens. BankDeposit seeds MinDate with the current time and MaxDate
            ' with DateTime's minimum, so the first transaction sets both.
            If trans.DatePosted < MinDate Then MinDate = trans.DatePosted
            If trans.DatePosted > MaxDate Then MaxDate = trans.DatePosted
        Next
    End Function
    ''' <summary>
    ''' Spreads TotalAmountToPay across every transaction whose WriteAmount differs from its
    ''' ClrAmount, treating those as open bills. It returns the payment objects created by
    ''' BillPayment. AmountPaid is ByRef and is not reset, so a nonzero starting value counts as
    ''' already paid.
    ''' </summary>
    Public Function PayAllBillsEvenly(ByVal ParentTrans As Transaction, ByVal TotalAmountToPay As Integer, ByVal DateWritten As DateTime, ByVal DatePosted As DateTime, ByRef AmountPaid As Integer, ByVal BankAccountID As Integer) As ArrayList
        Dim AmountPerBill As Integer
        Dim AmountRemainder As Integer
        Dim trans As Transaction
        Dim TransCollection As New ArrayList
        Dim CashAvailable As Integer
        Dim CurrentBillPayment As Integer

        If Me.Count > 0 Then
            'Determine how much cash is available
            For Each trans In Me
                ' Unpaid balance across all transactions. The loop below stops once payments have
                ' used it up.
                CashAvailable += (trans.WriteAmount - trans.ClrAmount)
            Next

            ' Repeats rounds so that money a bill did not take in one round is offered to the open
            ' bills again. Each round recounts the open bills, so bills closed in an earlier round
            ' drop out.
            Do While CashAvailable > 0 And AmountPaid < TotalAmountToPay
                'Determine how many bills are available to pay
                Dim BillsToPay As Integer = 0
                For Each trans In Me
                    If trans.WriteAmount <> trans.ClrAmount Then BillsToPay += 1
                Next
                'Determine how much each bill gets
                AmountPerBill = Math.Floor((TotalAmountToPay - AmountPaid) / BillsToPay)
                AmountRemainder = (TotalAmountToPay - AmountPaid) Mod BillsToPay
                ' When fewer cents remain than there are bills, for example 2 over 3 bills, the
                ' per-bill amount is 0. The whole 2 is then offered to the first open bill only.
                If AmountPerBill = 0 And AmountPaid <> TotalAmountToPay Then AmountRemainder = (TotalAmountToPay - AmountPaid)
                For Each trans In Me
                    If AmountPaid < TotalAmountToPay Then
                        If trans.WriteAmount <> trans.ClrAmount Then
                            ' The amount actually paid is read back from CurrentBillPayment after
                            ' this call. That value, not the amount offered, drives AmountPaid and
                            ' CashAvailable.
                            TransCollection.Add(trans.BillPayment(trans, ParentTrans, AmountPerBill + AmountRemainder, DateWritten, DatePosted, CurrentBillPayment, BankAccountID, False))
                            ' Only the first bill paid in each round gets the remainder.
                            AmountRemainder = 0
                            'Update amounts
                            AmountPaid += CurrentBillPayment
                            CashAvailable -= CurrentBillPayment
                        End If
                    Else
                        Exit For
                    End If
                Next
            Loop
        End If

        Return TransCollection
    End Function
    ''' <summary>
    ''' Deposits every uncleared, unvoided money count in this list into one new Deposit
    ''' transaction. The deposit's WriteAmount is the sum of the counts' ClrAmount, and the call
    ''' returns the new deposit's TransactionID.
    ''' </summary>
    Public Function BankDeposit(ByVal [Comment] As String, ByVal DateWritten As DateTime, ByVal DatePosted As DateTime, ByVal GUIDReference As String) As Long
        Dim db As clDatabase.Database = GlobalSettings.Database
        Dim ba As BankAccount
        Dim lngNewDepositID As Long = 0
        Dim trans As Transaction
        Dim lngMoneyCountTotal As Long
        Dim dteMinDate As DateTime = DateNow()
        Dim dteMaxDate As DateTime = Nothing
        Dim cash As CashDrawer
        Dim cashList As New CashDrawerList
        Dim strComment As String
        Dim listCashDrawers As New List(Of CashDrawer)
        Dim strCashDrawers As String = String.Empty
        Dim lngTotalCash As Long
        Dim lngTotalChecks As Long
        Dim lngTotalMoneyOrders As Long
        Dim lngTotalOther As Long
        Dim ListOfMoneyTotals As String
        Dim DateDescription As String
        Dim clsMoneyCountTrans As New TransactionList

        If Me.Count > 0 Then
            ' The bank account comes from the first transaction's account, resolved through
            ' GetActualBankAccountID. An empty list uses the trust fund account.
            ba = GlobalSettings.BankAccounts.Find(BankAccountList.FindEnum.ByID, GlobalSettings.GetActualBankAccountID(Me.Item(0).BankAccountID))
        Else
            ba = GlobalSettings.BankAccountTrustFund
        End If

        ' The permission check comes before the database transaction starts, so a refused user
        ' leaves nothing to roll back.
        If GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.Deposit) = False Then Throw New SecurityException

        Try
            db.JoinTransaction()

            'Get a list of all the cash drawers now so we have it later
            cashList.DBFind(CashDrawerList.DBFindEnum.All, 0)

            ' Sorting by drawer ID makes the drawer names below appear in ascending drawer-ID
            ' order.
            ActivateFilter("", "CashDrawerID ASC", DataViewRowState.CurrentRows)

            Dim depositTrans As New Transaction
            depositTrans.PrimaryEntityID = 0
            depositTrans.Type = Transaction.TransactionType.Deposit
            depositTrans.IsCleared = False
            depositTrans.BankAccountID = ba.BankAccountID
            depositTrans.DateWritten = DateWritten
            depositTrans.DatePosted = DatePosted
            If GUIDReference.Length > 0 Then depositTrans.GUIDReference = GUIDReference
            ' The deposit is inserted first so that its TransactionID exists and can be written
            ' into each money count's DepositID.
            depositTrans.DBNew()

            lngNewDepositID = depositTrans.TransactionID

            For Each trans In Me
                ' Voided counts and counts already cleared by an earlier deposit are skipped.
                If trans.Type = Transaction.TransactionType.MoneyCount And Not trans.IsVoided And Not trans.IsCleared Then
                    lngMoneyCountTotal += trans.ClrAmount
                    trans.IsCleared = True
                    trans.DepositID = depositTrans.TransactionID
                    trans.DateCleared = depositTrans.DatePosted
                    trans.DBUpdate()
                    ' Loads the transactions belonging to this money count, and CashDrawerTotals
                    ' adds them into the running cash, check, money-order and other totals and the
                    ' date range.
                    clsMoneyCountTrans.DBFind(True, TransactionList.DBFindEnum.ByMoneyCountID, trans.TransactionID)
                    clsMoneyCountTrans.CashDrawerTotals(lngTotalCash, lngTotalChecks, lngTotalMoneyOrders, lngTotalOther, dteMinDate, dteMaxDate)

                    'Find all unique cash drawers that we are depositing
                    For Each cash In cashList
                        If cash.CashDrawerID = trans.CashDrawerID Then
                            ' Several money counts can come from the same drawer, so each drawer
                            ' is listed once.
                            If Not listCashDrawers.Contains(cash) Then
                                listCashDrawers.Add(cash)
                            End If
                        End If
                    Next
                End If
            Next

            For Each cash In listCashDrawers
                strCashDrawers &= cash.Name & ", "
            Next
            ' Removes the trailing ", " from the joined names, so drawers A and B become "A, B".
            strCashDrawers = strCashDrawers.TrimEnd(CChar(" ")).TrimEnd(CChar(","))

            DeactivateFilter()

            depositTrans.WriteAmount = lngMoneyCountTotal
            depositTrans.ClrAmount = 0

            If [Comment].Trim.Length > 0 Then
                ' Adds a " : " separator only when the caller supplied a non-blank comment.
                strComment = " : "
            Else
                strComment = ""
            End If
            depositTrans.IsPosted = True

            'Build a list of totals
            ListOfMoneyTotals = ""
            ' Only nonzero categories appear, joined by commas, for example "$100.00 Cash, $50.00
            ' Checks".
            If lngTotalCash <> 0 Then ListOfMoneyTotals = MoneyFormat(lngTotalCash) & " Cash"
            If lngTotalChecks <> 0 Then
                If ListOfMoneyTotals.Length > 0 Then ListOfMoneyTotals &= ", "
                ListOfMoneyTotals &= MoneyFormat(lngTotalChecks) & " Checks"
            End If
            If lngTotalMoneyOrders <> 0 Then
                If ListOfMoneyTotals.Length > 0 Then ListOfMoneyTotals &= ", "
                ListOfMoneyTotals &= MoneyFormat(lngTotalMoneyOrders) & " Money Orders"
            End If
            If lngTotalOther <> 0 Then
                If ListOfMoneyTotals.Length > 0 Then ListOfMoneyTotals &= ", "
                ListOfMoneyTotals &= MoneyFormat(lngTotalOther) & " Other"
            End If

            ' With no child transactions, MaxDate stays at its minimum, below MinDate's starting
            ' value of now, so no date text is added.
            If dteMaxDate < dteMinDate Then
                DateDescription = String.Empty
            ElseIf DateDiff(DateInterval.Day, dteMinDate, dteMaxDate) = 0 Then
                DateDescription = " received on " & dteMinDate.ToString
            Else
                DateDescription = " received between " & dteMinDate.ToString & " and " & dteMaxDate.ToString
            End If

            ' Final comment, for example "Deposit $100.00 Cash from Front received on ... BY First
            ' Last : note".
            depositTrans.CommentOrig = "Deposit " & ListOfMoneyTotals & " from " & strCashDrawers & DateDescription & " BY " & GlobalSettings.CurrentUser.FirstName & " " & GlobalSettings.CurrentUser.LastName & strComment & [Comment]
            depositTrans.DBUpdate()
            ' The comment and amount are saved before posting, so the posted deposit carries its
            ' final values.
            depositTrans.Post(True)

            db.CommitTransaction()
        Catch ex As Exception
            ' Any failure undoes the deposit row and every money-count update, and then rethrows
            ' the innermost exception.
            db.RollbackTransaction()
            Throw ex.GetBaseException
        End Try

        Return lngNewDepositID
    End Function

    ''' <summary>
    ''' IDENT_CURRENT returns the last identity value generated for the Transactions table in any
    ''' session. The result is that value plus one.
    ''' </summary>
    Public Shared Function GetNextTransactionID() As Long
        Dim lngID As Long = 0

        lngID = CLng(GlobalSettings.Database.SQLScalar("SELECT IDENT_CURRENT('Transactions')"))

        Return lngID + 1
    End Function
    ''' <summary>
    ''' Sums ClrAmount of non-voided transactions posted within StartDate..EndDate, chosen by Type.
    ''' Most modes match EntID as the primary or secondary entity.
    ''' </summary>
    Public Function SumClearAmountByEntityID(ByVal Type As SumEnum, ByVal EntID As Integer, ByVal StartDate As Date, ByVal EndDate As Date, Optional ByVal Transactions As TransactionList = Nothing) As Integer
        Dim intTemp As Integer = 0
        Dim trans As Transaction

        Select Case (Type)
            Case SumEnum.MoneyReceipts
                For Each trans In Me
                    If trans.PrimaryEntityID = EntID _
                        AndAlso trans.Type = Transaction.TransactionType.Add _
                        AndAlso Not trans.IsVoided _
                        AndAlso DateInRange(StartDate, EndDate, trans) _
                      Then
                        intTemp += trans.ClrAmount
                    End If
                Next
            ' This mode ignores EntID and keeps held-funds transfers whose parent is in
            ' Transactions. Transactions must therefore be supplied, because Find is called on it.
            Case SumEnum.HeldAdds
                For Each trans In Me
                    If trans.Type = Transaction.TransactionType.HeldFundsXFER _
                      AndAlso Not trans.IsVoided _
                      AndAlso Not IsNothing(Transactions.Find(trans.ParentTransactionID)) _
                      AndAlso DateInRange(StartDate, EndDate, trans) _
                    Then
                        intTemp += trans.ClrAmount
                    End If
                Next
            Case SumEnum.HoldReleasesAsMoneyReceipts
                For Each trans In Me
                    If trans.PrimaryEntityID = EntID _
                        AndAlso trans.Type = Transaction.TransactionType.HeldFundsRelease _
                        AndAlso Not trans.IsVoided _
                        AndAlso DateInRange(StartDate, EndDate, trans) _
                      Then
                        intTemp += trans.ClrAmount
                    End If
                Next
            ' Gift-card bills have the gift-card entity as primary and EntID as secondary.
            ' FundCreditsExcludeGCs below is the same test with the primary entity required to
            ' differ.
            Case SumEnum.GiftCards
                For Each trans In Me
                    If trans.PrimaryEntityID = GlobalSettings.UserOptions.GiftCardEntityID _
                        AndAlso trans.SecEntityID = EntID _
                        AndAlso trans.Type = Transaction.TransactionType.Bill _
                        AndAlso Not trans.IsVoided _
                        AndAlso DateInRange(StartDate, EndDate, trans) _
                      Then
                        intTemp += trans.ClrAmount
                    End If
                Next
            Case SumEnum.FundCreditsExcludeGCs
                For Each trans In Me
                    If trans.PrimaryEntityID <> GlobalSettings.UserOptions.GiftCardEntityID _
                        AndAlso trans.SecEntityID = EntID _
                        AndAlso trans.Type = Transaction.TransactionType.Bill _
                        AndAlso Not trans.IsVoided _
                        AndAlso DateInRange(StartDate, EndDate, trans) _
                        Then
                        intTemp += trans.ClrAmount
                    End If
                Next
            Case Else
                Throw New ApplicationException("Unknown Type in SumClearAmountByEntityID function (" & Type.ToString & ")")
        End Select

        Return intTemp
    End Function
    ''' <summary>
    ''' Drops the time of day from DatePosted by formatting and reparsing it as a short date, then
    ''' compares inclusively. A midnight EndDate therefore still includes transactions posted later
    ''' that day.
    ''' </summary>
    Private Function DateInRange(ByVal StartDate As DateTime, ByVal EndDate As DateTime, ByVal Trans As Transaction) As Boolean
        Dim boolTemp As Boolean = False

        If CDate(Trans.DatePosted.ToShortDateString) >= StartDate AndAlso CDate(Trans.DatePosted.ToShortDateString) <= EndDate Then boolTemp = True

        Return boolTemp
    End Function
    ''' <summary>
    ''' The Find* methods below are thin wrappers that choose a column for FindByFindType.
    ''' </summary>
    Public Function Find(ByVal TransactionID As Long) As Transaction
        Return FindByFindType(TransactionList.FindTypeEnum.TransactionID, TransactionID)
    End Function
    Public Function FindByInvoiceID(ByVal InvoiceID As Long) As Transaction
        Return FindByFindType(TransactionList.FindTypeEnum.InvoiceID, InvoiceID)
    End Function
    Public Function FindByParentTransID(ByVal ParentTransactionID As Integer) As Transaction
        Return FindByFindType(TransactionList.FindTypeEnum.ParentTransID, ParentTransactionID)
    End Function
    Public Function FindByOrigTransID(ByVal OrigTransactionID As Integer) As Transaction
        Return FindByFindType(TransactionList.FindTypeEnum.OrigTransID, OrigTransactionID)
    End Function
    ''' <summary>
    ''' Runs a select expression on _table for the chosen column. It returns Nothing when no row
    ''' matches and throws when more than one does.
    ''' </summary>
    Public Function FindByFindType(ByVal FindType As FindTypeEnum, ByVal Value As Object) As Transaction
        Dim rows As clDatabase.dsTransactions.TransactionsRow()

        Select Case (FindType)
            Case TransactionList.FindTypeEnum.TransactionID
                rows = _table.Select("TransactionID = " & Value.ToString)
            Case TransactionList.FindTypeEnum.InvoiceID
                rows = _table.Select("InvoiceID = " & Value.ToString)
            Case TransactionList.FindTypeEnum.ParentTransID
                rows = _table.Select("ParentTransactionID = " & Value.ToString)
            Case TransactionList.FindTypeEnum.OrigTransID
                rows = _table.Select("OrigTransactionID = " & Value.ToString)
            Case TransactionList.FindTypeEnum.PrimaryEntityID
                rows = _table.Select("PrimaryEntityID = " & Value.ToString)
            Case TransactionList.FindTypeEnum.TransactionType
                rows = _table.Select("TransactionType = " & Value)
        End Select

        ' GetUpperBound is -1 for no rows and 0 for exactly one row.
        If rows.GetUpperBound(0) > 0 Then Throw New Exception("Multiple transactions found with the same identifiers.") Else If rows.GetUpperBound(0) < 0 Then Return Nothing

        ' Once LoadDetailList has run, the found row is paired with its matching detail. Otherwise
        ' the transaction is built from the row alone.
        If Not _Details Is Nothing Then
            Dim tdd As TransactionDetail

            tdd = Details.Find(TransactionDetailList.FindEnum.ByTransactionID, rows(0).Item("TransactionID"))

            Return New Transaction(rows(0), tdd)
        Else
            Return New Transaction(rows(0))
        End If
    End Function
    ''' <summary>
    ''' Comma-joined TransactionIDs in parentheses, with duplicates kept. The leading -1 keeps the
    ''' list non-empty: no transactions give "(-1)" and IDs 5 and 9 give "(-1,5,9)".
    ''' </summary>
    Public Function BuildTransactionIDList() As String
        Dim strTemp As String = "(-1"
        Dim trans As Transaction

        For Each trans In Me
            strTemp &= "," & trans.TransactionID
        Next

        strTemp &= ")"

        Return strTemp
    End Function
    ''' <summary>
    ''' Builds one chunk. The filter excludes IDs from earlier chunks, and TransArray records each
    ''' ID added so it is not repeated. The loop stops once cnt passes 2000.
    ''' </summary>
    Private Function BuildTransactionIDList(ByRef TransArray As ArrayList, ByVal FilterString As String) As String
        Dim strTemp As String = "(-1"
        Dim trans As Transaction
        Dim cnt As Integer = 0

        ActivateFilter(FilterString, "", DataViewRowState.CurrentRows)

        For Each trans In Me
            If Not TransArray.Contains(trans.TransactionID) AndAlso cnt <= 2000 Then
                TransArray.Add(trans.TransactionID)

                strTemp &= "," & trans.TransactionID
            ElseIf cnt > 2000 Then
                Exit For
            End If

            cnt += 1
        Next

        strTemp &= ")"

        Return strTemp
    End Function
    ''' <summary>
    ''' Same chunking as the TransactionID version, but over OrigTransactionID.
    ''' </summary>
    Private Function BuildOrigTransactionIDList(ByRef TransArray As ArrayList, ByVal FilterString As String) As String
        Dim strTemp As String = "(-1"
        Dim trans As Transaction
        Dim cnt As Integer = 0

        ActivateFilter(FilterString, "", DataViewRowState.CurrentRows)

        For Each trans In Me
            If Not TransArray.Contains(trans.OrigTransactionID) AndAlso cnt <= 2000 Then
                TransArray.Add(trans.OrigTransactionID)

                strTemp &= "," & trans.OrigTransactionID
            ElseIf cnt > 2000 Then
                Exit For
            End If

            cnt += 1
        Next

        strTemp &= ")"

        Return strTemp
    End Function
    ''' <summary>
    ''' Splits the IDs into chunks of about 2000. For 2500 transactions, CInt(1.25) gives 1, so two
    ''' chunks are built. For exactly 2000, the Mod check lowers the count to one chunk. For 0, the
    ''' array is empty.
    ''' </summary>
    Public Function BuildTransactionIDArray() As String()
        Dim strTemp As String()
        Dim TransArray As New ArrayList
        Dim trans As Transaction
        Dim strSetRestriction As New StringBuilder
        Dim lngSets As Integer = CInt(Me.Count / 2000)

        If Me.Count Mod 2000 = 0 Then lngSets -= 1

        ReDim strTemp(lngSets)

        For i As Integer = 0 To lngSets
            Dim strBuild As String = BuildTransactionIDList(TransArray, strSetRestriction.ToString)

            ' Each round adds "TransactionID NOT IN (...)" for the chunk just built. The next
            ' round's filter then skips every ID already emitted.
            If i > 0 Then strSetRestriction.Append(" AND ") Else strSetRestriction.Append(" ")
            strSetRestriction.Append("TransactionID NOT IN " & strBuild)

            strTemp(i) = strBuild
        Next

        Return strTemp
    End Function
    ''' <summary>
    ''' Same as BuildTransactionIDArray, chunking OrigTransactionID values instead.
    ''' </summary>
    Public Function BuildOrigTransactionIDArray() As String()
        Dim strTemp As String()
        Dim TransArray As New ArrayList
        Dim trans As Transaction
        Dim strSetRestriction As New StringBuilder
        Dim lngSets As Integer = CInt(Me.Count / 2000)

        If Me.Count Mod 2000 = 0 Then lngSets -= 1

        ReDim strTemp(lngSets)

        For i As Integer = 0 To lngSets
            Dim strBuild As String = BuildOrigTransactionIDList(TransArray, strSetRestriction.ToString)

            If i > 0 Then strSetRestriction.Append(" AND ") Else strSetRestriction.Append(" ")
            strSetRestriction.Append("OrigTransactionID NOT IN " & strBuild)

            strTemp(i) = strBuild
        Next

        Return strTemp
    End Function
    ''' <summary>
    ''' GUIDs are quoted as string literals, with each embedded single quote doubled.
    ''' </summary>
    Public Function BuildGUIDReferenceList() As String
        Dim strTemp As String = "('-1'"
        Dim trans As Transaction

        For Each trans In Me
            strTemp &= ",'" & Replace(trans.GUIDReference, "'", "''") & "'"
        Next

        strTemp &= ")"

        Return strTemp
    End Function
    ''' <summary>
    ''' Distinct TransactionIDs in order of first appearance.
    ''' </summary>
    Public Function BuildTransactionIDArrayList() As ArrayList
        Dim trans As Transaction
        Dim FilledArray As New ArrayList

        For Each trans In Me
            If Not FilledArray.Contains(trans.TransactionID) Then FilledArray.Add(trans.TransactionID)
        Next

        Return FilledArray
    End Function
    ''' <summary>
    ''' GUID version of the chunk builder. It quotes each GUID the same way as the public
    ''' BuildGUIDReferenceList.
    ''' </summary>
    Private Function BuildGUIDReferenceList(ByRef TransArray As ArrayList, ByVal FilterString As String) As String
        Dim strTemp As String = "('-1'"
        Dim trans As Transaction
        Dim cnt As Integer = 0

        ActivateFilter(FilterString, "", DataViewRowState.CurrentRows)

        For Each trans In Me
            If Not TransArray.Contains(trans.GUIDReference) AndAlso cnt <= 2000 Then
                TransArray.Add(trans.GUIDReference)

                strTemp &= ",'" & Replace(trans.GUIDReference, "'", "''") & "'"
            ElseIf cnt > 2000 Then
                Exit For
            End If

            cnt += 1
        Next

        strTemp &= ")"

        Return strTemp
    End Function
    Public Function BuildGUIDReferenceArray() As String()
        Dim strTemp As String()
        Dim TransArray As New ArrayList
        Dim trans As Transaction
        Dim strSetRestriction As New StringBuilder
        Dim lngSets As Integer = CInt(Me.Count / 2000)
        Dim strFilter As String = String.Empty
        Dim strSort As String = String.Empty

        ' Saves the current filter and sort so they can be put back once the chunk filters have
        ' run.
        GetFilterSettings(strFilter, strSort)
        If Me.Count Mod 2000 = 0 Then lngSets -= 1

        ReDim strTemp(lngSets)

        For i As Integer = 0 To lngSets
            Dim strBuild As String = BuildGUIDReferenceList(TransArray, strSetRestriction.ToString)

            If i > 0 Then strSetRestriction.Append(" AND ") Else strSetRestriction.Append(" ")
            strSetRestriction.Append("GUIDReference NOT IN " & strBuild)

            strTemp(i) = strBuild
        Next

        ' Restores the caller's filter and sort, which the chunk builders replaced.
        ActivateFilter(strFilter, strSort, DataViewRowState.CurrentRows)

        Return strTemp
    End Function
    ''' <summary>
    ''' Comma-joined Tag values in parentheses, with duplicates kept.
    ''' </summary>
    Public Function BuildTagIDList() As String
        Dim strTemp As String = "(-1"
        Dim trans As Transaction

        For Each trans In Me
            strTemp &= "," & trans.Tag
        Next

        strTemp &= ")"

        Return strTemp
    End Function
    ''' <summary>
    ''' Comma-joined AutoTransactionIDs in parentheses, with duplicates kept.
    ''' </summary>
    Public Function BuildAutoTransIDList() As String
        Dim strTemp As String = "(-1"
        Dim trans As Transaction

        For Each trans In Me
            strTemp &= "," & trans.AutoTransactionID
        Next

        strTemp &= ")"

        Return strTemp
    End Function
    ''' <summary>
    ''' Distinct ParentTransactionIDs in parentheses, in order of first appearance.
    ''' </summary>
    Public Function BuildParentTransIDList() As String
        Dim strTemp As String = "(-1"
        Dim trans As Transaction
        Dim ListArray As New ArrayList

        For Each trans In Me
            If Not ListArray.Contains(trans.ParentTransactionID) Then
                ListArray.Add(trans.ParentTransactionID)
                strTemp &= "," & trans.ParentTransactionID
            End If
        Next

        strTemp &= ")"

        Return strTemp
    End Function
    ''' <summary>
    ''' Comma-joined OrigTransactionIDs in parentheses, with duplicates kept.
    ''' </summary>
    Public Function BuildOrigTransactionIDList() As String
        Dim strTemp As String = "(-1"
        Dim trans As Transaction

        For Each trans In Me
            strTemp &= "," & trans.OrigTransactionID
        Next

        strTemp &= ")"

        Return strTemp
    End Function
    ''' <summary>
    ''' Comma-joined CreditOrigTransIDs in parentheses, with duplicates kept.
    ''' </summary>
    Public Function BuildCreditOrigTransIDList() As String
        Dim strTemp As String = "(-1"
        Dim trans As Transaction

        For Each trans In Me
            strTemp &= "," & trans.CreditOrigTransID
        Next

        strTemp &= ")"

        Return strTemp
    End Function
    ''' <summary>
    ''' Distinct SecEntityIDs in parentheses, in order of first appearance.
    ''' </summary>
    Public Function BuildSecEntityIDList() As String
        Dim strTemp As String = "(-1"
        Dim trans As Transaction
        Dim ListArray As New ArrayList

        For Each trans In Me
            If Not ListArray.Contains(trans.SecEntityID) Then
                ListArray.Add(trans.SecEntityID)
                strTemp &= "," & trans.SecEntityID
            End If
        Next

        strTemp &= ")"

        Return strTemp
    End Function
    ''' <summary>
    ''' Distinct PrimaryEntityIDs in parentheses, in order of first appearance.
    ''' </summary>
    Public Function BuildPrimaryEntityIDList() As String
        Dim strTemp As String = "(-1"
        Dim trans As Transaction
        Dim ListArray As New ArrayList

        For Each trans In Me
            If Not ListArray.Contains(trans.PrimaryEntityID) Then
                ListArray.Add(trans.PrimaryEntityID)
                strTemp &= "," & trans.PrimaryEntityID
            End If
        Next

        strTemp &= ")"

        Return strTemp
    End Function
End Class
