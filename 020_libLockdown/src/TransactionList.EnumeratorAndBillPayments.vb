' Enumerates the list by building a Transaction for each row on demand, and loads bill payments,
' original bills, invoices and active bills into the list's dataset. When locked, the enumerator
' reads from a row snapshot taken at construction; otherwise it reads the parent's filtered rows
' or table, attaching the parent's Details when present. LoadBillPayments and
' LoadOriginalTransactions split a supplied list's IDs into IN clauses of 2000 and run one query
' per batch on the shared GlobalSettings.Database. Only the first batch clears _ds, and criteria
' are reset between batches. The other loaders add criteria to that same Database object without
' resetting it first.
Imports clloader.clOrder
Imports libDebitCards.GpnApi
Imports Xceed.Zip
Imports libDebitCards.DebitCard
Imports libDebitCards
Imports Xceed.Ftp
Imports Xceed.Compression
Imports System.ServiceModel
Imports clDatabase
Imports System.Text
Imports Newtonsoft.Json

Imports libLockdown.clsTransactionExport

Partial Public Class TransactionList
	Inherits TableCollectionBase(Of Transaction)

    ''' <summary>
    ''' Each read of Current constructs a fresh Transaction, so two reads at the same position
    ''' return different objects over the same row.
    ''' </summary>
    Public Class TransactionsEnumerator : Implements IEnumerator(Of Transaction)
        ''' <summary>
        ''' Starts at -1 so the first MoveNext lands on row 0.
        ''' </summary>
        Private _iCurrentRow As Integer
        Private _ParentList As TransactionList
        ''' <summary>
        ''' Filled only when locked: a list of the rows matching filter and sort, fixed at
        ''' construction, so later filter changes on the parent do not move positions.
        ''' </summary>
        Private _rows As List(Of DataRow)
        Private _IsLocked As Boolean

        ''' <summary>
        ''' When IsLocked is False, filter and sort are ignored and _rows stays Nothing, so every
        ''' read goes to the parent list.
        ''' </summary>
        Public Sub New(ByVal table As dsTransactions.TransactionsDataTable, ByVal ParentList As TransactionList, ByVal filter As String, ByVal sort As String, ByVal IsLocked As Boolean)
            _iCurrentRow = -1
            If IsLocked Then
                _rows = table.Select(filter, sort, DataViewRowState.CurrentRows).ToList
                _IsLocked = IsLocked
            End If
            _ParentList = ParentList
        End Sub

        ''' <summary>
        ''' The non-generic Current forwards to the typed one.
        ''' </summary>
        Private ReadOnly Property ICurrent() As Object Implements IEnumerator.Current
            Get
                Return Current
            End Get
        End Property

		''' <summary>
		''' The source is chosen on every read: the locked snapshot, else the parent's FilteredRows
		''' while a filter is active, else the parent's _table by index. Details, when present, are
		''' found by the row's TransactionID.
		''' </summary>
		Public ReadOnly Property Current() As Transaction Implements IEnumerator(Of Transaction).Current
			Get
				If _IsLocked Then
                    If _ParentList.Details IsNot Nothing Then
                        Return New Transaction(_rows(_iCurrentRow), _ParentList.Details.Find(TransactionDetailList.FindEnum.ByTransactionID, _rows(_iCurrentRow)("TransactionID")))
                    Else
                        Return New Transaction(_rows(_iCurrentRow))
                    End If
                Else
                    ' Because this is re-checked per read, activating or clearing the parent's
                    ' filter during an unlocked enumeration switches the row source midway.
                    If _ParentList.IsFilterActive Then
                        If _ParentList.Details IsNot Nothing Then
                            Return New Transaction(_ParentList.FilteredRows(_iCurrentRow), _ParentList.Details.Find(TransactionDetailList.FindEnum.ByTransactionID, _ParentList.FilteredRows(_iCurrentRow)("TransactionID")))
                        Else
                            Return New Transaction(_ParentList.FilteredRows(_iCurrentRow))
                        End If
                    Else
                        If _ParentList.Details IsNot Nothing Then
                            Return New Transaction(_ParentList._table(_iCurrentRow), _ParentList.Details.Find(TransactionDetailList.FindEnum.ByTransactionID, _ParentList._table(_iCurrentRow)("TransactionID")))
                        Else
                            Return New Transaction(_ParentList._table(_iCurrentRow))
                        End If
                    End If
                End If
			End Get
		End Property

        ''' <summary>
        ''' The bound comes from the snapshot when locked and from the parent's Count otherwise.
        ''' With 3 rows, calls move to 0, 1 and 2 and return True; the fourth moves to 3 and returns
        ''' False.
        ''' </summary>
        Public Function MoveNext() As Boolean Implements IEnumerator.MoveNext
            _iCurrentRow += 1
            If _IsLocked Then
                If _iCurrentRow > _rows.Count - 1 Then Return False Else Return True
            Else
                If _iCurrentRow > _ParentList.Count - 1 Then Return False Else Return True
            End If
        End Function

        ''' <summary>
        ''' Only rewinds the position; a locked snapshot is not rebuilt.
        ''' </summary>
        Public Sub Reset() Implements IEnumerator.Reset
            _iCurrentRow = -1
        End Sub

        ''' <summary>
        ''' Holds nothing that needs releasing.
        ''' </summary>
        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    Public Enum CollectFilter
        Include
        Exclude
        Only
    End Enum
    Public Enum CreditFilter
        Include
        Exclude
        Only
    End Enum
    ''' <summary>
    ''' Selects which criteria LoadBillPayments builds and which column its IN list tests.
    ''' </summary>
    Public Enum BillPaymentsFindEnum
        BillPayments = 1
        UnremittedPayments = 2
    End Enum

    Public Enum DBCountEnum
        IndigentEligibleCommissaryPurchases = 1
        BillsByInvoiceID = 2
        BondPaymentByChildID = 3
    End Enum

    ''' <summary>
    ''' Replaces the list's contents with payments whose OrigTransactionID is among the
    ''' TransactionIDs of Transactions, posted between StartDate and EndDate inclusive. Value1 and
    ''' Value2 are used only by UnremittedPayments. An empty Transactions leaves the list cleared
    ''' and runs no query.
    ''' </summary>
    Public Sub LoadBillPayments(Transactions As TransactionList, ByVal Type As BillPaymentsFindEnum, Value1 As Object, Value2 As Object, StartDate As Date, EndDate As Date)
        Dim d As Transaction
        Dim sp As SearchParameter
        Dim db As Database = GlobalSettings.Database
        Dim da As IDbDataAdapter = GlobalSettings.Database.TableAdapters.Transactions.DataAdapter

        Me.Clear()
        ' Resets the list's own position, not an enumerator's.
        Me._iCurrentRow = 0
        db.ResetSelectCriteria()
        If Transactions.Count > 0 Then

            Dim i As Integer
            Dim FieldName As String
            ' The UnremittedPayments path joins TransactionDetails, so its IN column is written
            ' with the Transactions table prefix.
            Select Case Type
                Case BillPaymentsFindEnum.BillPayments
                    FieldName = "OrigTransactionID"
                Case BillPaymentsFindEnum.UnremittedPayments
                    FieldName = "Transactions.OrigTransactionID"
            End Select

            ' Holds "FieldName IN (id, id, " while IDs are appended; the trailing ", " is cut
            ' before the closing parenthesis.
            Dim TempString As New System.Text.StringBuilder
            TempString.Append(FieldName)
            TempString.Append(" IN (")
            For Each d In Transactions
                TempString.Append(d.TransactionID)
                TempString.Append(", ")
                i += 1
                ' Every 2000th ID sends a query. With 4500 transactions, queries run at i = 2000
                ' and 4000, and the remaining 500 go in the straggler query after the loop.
                If i Mod 2000 = 0 Then
                    'Truncate final , and execute db call
                    TempString.Remove(TempString.Length - 2, 2)
                    TempString.Append(")")
                    db.AddSelectParameter("DatePosted", StartDate, SearchParameter.ParamTestEnum.GreaterThanOrEqual)
                    db.AddSelectParameter("DatePosted", EndDate, SearchParameter.ParamTestEnum.LessThanOrEqual)
                    Select Case Type
                        Case BillPaymentsFindEnum.BillPayments
                            db.AddSelectParameter(TempString.ToString, 0, SearchParameter.ParamTestEnum.Passthrough)
                            ' Group 1 is an OR group, so either payment type matches; parameters
                            ' passed with group 1 go into it.
                            db.AddSelectGroup(1, 0, SearchParameterGroup.LogicalOperationEnum.OrOperation) 'Only return bill payments
                            db.AddSelectParameter("TransactionType", Transaction.TransactionType.BillPayment, SearchParameter.ParamTestEnum.Equal, , False, 1)
                            db.AddSelectParameter("TransactionType", Transaction.TransactionType.BillPaymentReissue, SearchParameter.ParamTestEnum.Equal, , False, 1)
                        ' Requires no remittance, not voided, Tag not 0 and type BillPayment.
                        ' Group 1 ORs the IN list with DateCleared on or after Value2, and group 2
                        ' ORs PrimaryEntityID and SecEntityID against Value1.
                        Case BillPaymentsFindEnum.UnremittedPayments
                            db.AddJoinParameter("Transactions.TransactionID", "TransactionDetails.TransactionID")
                            db.AddSelectParameter("RemittanceTransID", 0, SearchParameter.ParamTestEnum.Equal)
                            db.AddSelectParameter("IsVoided", 0, SearchParameter.ParamTestEnum.Equal)
                            db.AddSelectParameter("Tag", 0, SearchParameter.ParamTestEnum.NotEqual)
                            db.AddSelectParameter("TransactionType", Transaction.TransactionType.BillPayment, SearchParameter.ParamTestEnum.Equal)
                            db.AddSelectGroup(1, 0, SearchParameterGroup.LogicalOperationEnum.OrOperation)
                            db.AddSelectParameter(TempString.ToString, 0, SearchParameter.ParamTestEnum.Passthrough, , False, 1)
                            db.AddSelectParameter("DateCleared", Value2, SearchParameter.ParamTestEnum.GreaterThanOrEqual, , False, 1)
                            db.AddSelectGroup(2, 0, SearchParameterGroup.LogicalOperationEnum.OrOperation)
                            db.AddSelectParameter("PrimaryEntityID", Value1, SearchParameter.ParamTestEnum.Equal, , False, 2)
                            db.AddSelectParameter("SecEntityID", Value1, SearchParameter.ParamTestEnum.Equal, , False, 2)
                    End Select
                    ' i = 2000 holds only for the first batch, so that call clears _ds and later
                    ' batches append to it.
                    db.DBSelectQuery(i = 2000, _ds, da)
                    ' Resets the criteria so the next batch does not inherit this batch's
                    ' parameters.
                    db.ResetSelectCriteria()
                    TempString = New System.Text.StringBuilder
                    TempString.Append(FieldName)
                    TempString.Append(" IN (")
                End If
            Next
            ' When the count is an exact multiple of 2000, no straggler query runs and the
            ' builder, holding only the opening "IN (", is dropped.
            If i Mod 2000 <> 0 Then
                'Stragglers
                TempString.Remove(TempString.Length - 2, 2)
                TempString.Append(")")

                db.AddSelectParameter("DatePosted", StartDate, SearchParameter.ParamTestEnum.GreaterThanOrEqual)
                db.AddSelectParameter("DatePosted", EndDate, SearchParameter.ParamTestEnum.LessThanOrEqual)
                Select Case Type
                    Case BillPaymentsFindEnum.BillPayments
                        db.AddSelectParameter(TempString.ToString, 0, SearchParameter.ParamTestEnum.Passthrough)
                        db.AddSelectGroup(1, 0, SearchParameterGroup.LogicalOperationEnum.OrOperation) 'Only return payments
                        db.AddSelectParameter("TransactionType", Transaction.TransactionType.BillPayment, SearchParameter.ParamTestEnum.Equal, , False, 1)
                        db.AddSelectParameter("TransactionType", Transaction.TransactionType.BillPaymentReissue, SearchParameter.ParamTestEnum.Equal, , False, 1)
                    Case BillPaymentsFindEnum.UnremittedPayments
                        db.AddJoinParameter("Transactions.TransactionID", "TransactionDetails.TransactionID")
                        db.AddSelectParameter("RemittanceTransID", 0, SearchParameter.ParamTestEnum.Equal)
                        db.AddSelectParameter("IsVoided", 0, SearchParameter.ParamTestEnum.Equal)
                        db.AddSelectParameter("Tag", 0, SearchParameter.ParamTestEnum.NotEqual)
                        db.AddSelectParameter("TransactionType", Transaction.TransactionType.BillPayment, SearchParameter.ParamTestEnum.Equal)
                        db.AddSelectGroup(1, 0, SearchParameterGroup.LogicalOperationEnum.OrOperation)
                        db.AddSelectParameter(TempString.ToString, 0, SearchParameter.ParamTestEnum.Passthrough, , False, 1)
                        db.AddSelectParameter("DateCleared", Value2, SearchParameter.ParamTestEnum.GreaterThanOrEqual, , False, 1)
                        db.AddSelectGroup(2, 0, SearchParameterGroup.LogicalOperationEnum.OrOperation)
                        db.AddSelectParameter("PrimaryEntityID", Value1, SearchParameter.ParamTestEnum.Equal, , False, 2)
                        db.AddSelectParameter("SecEntityID", Value1, SearchParameter.ParamTestEnum.Equal, , False, 2)
                End Select

                ' i < 2000 is True only when every ID fit in this one batch. 150 IDs clear and
                ' load in one call; 2150 IDs append these 150 to the first batch of 2000.
                db.DBSelectQuery(i < 2000, _ds, da)
            End If
        End If
    End Sub

	''' <summary>
	''' Works in the opposite direction to LoadBillPayments: finds bills whose TransactionID is
	''' among the OrigTransactionID values of Transactions. Only OrigTransFindEnum.Bills builds
	''' criteria. Value1 and Value2 bound ScheduledPaymentDate inclusive, and Value3 is matched
	''' against either entity column.
	''' </summary>
	Public Sub LoadOriginalTransactions(Transactions As TransactionList, Type As OrigTransFindEnum, Value1 As Object, Value2 As Object, Value3 As Object)
		Dim d As Transaction
		Dim sp As SearchParameter
		Dim db As Database = GlobalSettings.Database
		Dim da As IDbDataAdapter = GlobalSettings.Database.TableAdapters.Transactions.DataAdapter

		Me.Clear()
		Me._iCurrentRow = 0
		db.ResetSelectCriteria()
		If Transactions.Count > 0 Then
			Dim i As Integer

            Dim FieldName As String
			Select Case Type
                Case OrigTransFindEnum.Bills
					FieldName = "Transactions.TransactionID"
			End Select

			Dim TempString As New System.Text.StringBuilder
            TempString.Append(FieldName)
			TempString.Append(" IN (")
            For Each d In Transactions
                TempString.Append(d.OrigTransactionID)
                TempString.Append(", ")
                i += 1
				If i Mod 2000 = 0 Then
					'Truncate final , and execute db call
					TempString.Remove(TempString.Length - 2, 2)
                    TempString.Append(")")
                    Select Case Type
                        Case OrigTransFindEnum.Bills
                            ' The IN list goes in twice, once at top level and once inside OR
                            ' group 1. Group 1 also holds AND group 2, the ScheduledPaymentDate
                            ' range, which is nested under it through the parent argument 1. Group
                            ' 3 ORs the two entity columns.
                            db.AddSelectParameter(TempString.ToString, 0, SearchParameter.ParamTestEnum.Passthrough)
							db.AddJoinParameter("Transactions.TransactionID", "TransactionDetails.TransactionID")
							db.AddSelectParameter("IsVoided", 0, SearchParameter.ParamTestEnum.Equal)
                            db.AddSelectParameter("TransactionType", Transaction.TransactionType.Bill, SearchParameter.ParamTestEnum.Equal)
							db.AddSelectParameter("Tag", 0, SearchParameter.ParamTestEnum.NotEqual)
							db.AddSelectGroup(1, 0, SearchParameterGroup.LogicalOperationEnum.OrOperation)
							db.AddSelectGroup(2, 1, SearchParameterGroup.LogicalOperationEnum.AndOperation)
                            db.AddSelectParameter("ScheduledPaymentDate", Value1, SearchParameter.ParamTestEnum.GreaterThanOrEqual, , , 2)
                            db.AddSelectParameter("ScheduledPaymentDate", Value2, SearchParameter.ParamTestEnum.LessThanOrEqual, , , 2)
                            db.AddSelectParameter(TempString.ToString, 0, SearchParameter.ParamTestEnum.Passthrough, , False, 1)
                            db.AddSelectGroup(3, 0, SearchParameterGroup.LogicalOperationEnum.OrOperation)
                            db.AddSelectParameter("PrimaryEntityID", Value3, SearchParameter.ParamTestEnum.Equal, , False, 3)
                            db.AddSelectParameter("SecEntityID", Value3, SearchParameter.ParamTestEnum.Equal, , False, 3)
                    End Select
					' Uses the same first-batch-clears rule as LoadBillPayments.
					db.DBSelectQuery(i = 2000, _ds, da)
					db.ResetSelectCriteria()
					TempString = New System.Text.StringBuilder
                    TempString.Append(FieldName)
					TempString.Append(" IN (")
				End If
            Next
            If i Mod 2000 <> 0 Then
                'Stragglers
                TempString.Remove(TempString.Length - 2, 2)
                TempString.Append(")")
                Select Case Type
                    Case OrigTransFindEnum.Bills
                        db.AddSelectParameter(TempString.ToString, 0, SearchParameter.ParamTestEnum.Passthrough)
                        db.AddJoinParameter("Transactions.TransactionID", "TransactionDetails.TransactionID")
                        db.AddSelectParameter("IsVoided", 0, SearchParameter.ParamTestEnum.Equal)
                        db.AddSelectParameter("TransactionType", Transaction.TransactionType.Bill, SearchParameter.ParamTestEnum.Equal)
                        db.AddSelectParameter("Tag", 0, SearchParameter.ParamTestEnum.NotEqual)
                        db.AddSelectGroup(1, 0, SearchParameterGroup.LogicalOperationEnum.OrOperation)
                        db.AddSelectGroup(2, 1, SearchParameterGroup.LogicalOperationEnum.AndOperation)
                        db.AddSelectParameter("ScheduledPaymentDate", Value1, SearchParameter.ParamTestEnum.GreaterThanOrEqual, , , 2)
                        db.AddSelectParameter("ScheduledPaymentDate", Value2, SearchParameter.ParamTestEnum.LessThanOrEqual, , , 2)
                        db.AddSelectParameter(TempString.ToString, 0, SearchParameter.ParamTestEnum.Passthrough, , False, 1)
                        db.AddSelectGroup(3, 0, SearchParameterGroup.LogicalOperationEnum.OrOperation)
                        db.AddSelectParameter("PrimaryEntityID", Value3, SearchParameter.ParamTestEnum.Equal, , False, 3)
                        db.AddSelectParameter("SecEntityID", Value3, SearchParameter.ParamTestEnum.Equal, , False, 3)
                End Select

                ' As in LoadBillPayments, this clears _ds only when fewer than 2000 IDs were
                ' supplied in total.
                db.DBSelectQuery(i < 2000, _ds, da)
            End If
		End If
	End Sub

    ''' <summary>
    ''' Only GiftCardDeposit is counted; any other GroupEnum returns 0. A ReceiveAndBill combo
    ''' triggers one database query for its child transactions, so a list with many combos issues
    ''' one query per combo.
    ''' </summary>
    Public Function CountByType(ByVal Type As GroupEnum) As Integer
        Dim counter As Integer = 0
        Select Case Type
            Case GroupEnum.GiftCardDeposit
                For Each t In Me
                    If t.PrimaryEntityID = GlobalSettings.UserOptions.GiftCardEntityID AndAlso t.IsVoided = False AndAlso t.Type = Transaction.TransactionType.Bill AndAlso t.BillType = Transaction.BillTypeEnum.GiftCardDeposit Then
                        counter += 1
                    ElseIf t.Type = Transaction.TransactionType.ComboTransaction AndAlso t.ComboType = Transaction.ComboTypeEnum.ReceiveAndBill Then
                        'Combos will show up as single transactions both in the database and in the UI, but they are actually 2 transactions, a deposit and a bill.  We want to count the "bill" side of the combo.
                        Dim transList As New TransactionList
                        transList.DBFind(True, DBFindEnum.ChildTransactions, t.TransactionID)
                        For Each childB In transList
                            If childB.PrimaryEntityID = GlobalSettings.UserOptions.GiftCardEntityID AndAlso childB.IsVoided = False AndAlso childB.Type = Transaction.TransactionType.Bill AndAlso childB.BillType = Transaction.BillTypeEnum.GiftCardDeposit Then
                                counter += 1
                            End If
                        Next
                    End If

                Next
        End Select
        Return counter
    End Function

    ''' <summary>
    ''' Returns a parenthesised, comma-separated list of the TransactionType values for which
    ''' IsVoidTransaction is true. The -1 seed keeps the list well-formed when no type qualifies,
    ''' giving "(-1)".
    ''' </summary>
    Function GetVoidTypesInList() As String 'To be used in DBFind calls
        Dim s As String = "(-1"

        Dim mTrans As New Transaction
        ' A single Transaction is reused, and only its Type changes between checks.
        For Each i As Integer In [Enum].GetValues(GetType(Transaction.TransactionType))
            mTrans.Type = DirectCast(i, Transaction.TransactionType)
            If mTrans.IsVoidTransaction() Then s &= "," & i
        Next i

        s &= ")"
        Return s
    End Function

    ''' <summary>
    ''' Total / Count is a Double division, and the result is converted to Long on return with
    ''' round-half-to-even. A total of 7 over 2 gives 3.5, which becomes 4; a total of 5 over 2
    ''' gives 2.5, which becomes 2. An empty list returns 0.
    ''' </summary>
    Function AvgClrAmount() As Long
        Dim total As Long = 0
        If Me.Count > 0 Then
            For Each t In Me
                total += t.ClrAmount
            Next
            Return total / Me.Count
        Else
            Return total
        End If
    End Function

    ''' <summary>
    ''' Returns a new list each call and leaves no existing list's contents changed.
    ''' </summary>
    Public Shared Function GetResidentReleasesBetweenDates(StartDate As DateTime, EndDate As DateTime) As TransactionList
        Dim tList As New TransactionList
        tList.DBFind(True, DBFindEnum.ResidentReleases, StartDate, EndDate, Nothing)
        Return tList
    End Function

    ''' <summary>
    ''' Finds bills posted on or before StartDate that are not voided and have WriteAmount above
    ''' ClrAmount, for the comma-separated entity IDs, ordered by PrimaryEntityID. ClearResults
    ''' decides whether existing rows are kept.
    ''' </summary>
    Public Sub GetActiveBillsForDebtPrimaryEntityInList(ClearResults As Boolean, entityIDList As String, StartDate As Date)
        Dim da As IDbDataAdapter = GlobalSettings.Database.TableAdapters.Transactions.DataAdapter
        Dim db As Database = GlobalSettings.Database

        db.AddSelectParameter("DatePosted", StartDate, SearchParameter.ParamTestEnum.LessThanOrEqual)
        db.AddSelectParameter("TransactionType", Transaction.TransactionType.Bill, SearchParameter.ParamTestEnum.Equal)
        db.AddSelectParameter("IsVoided", 0, SearchParameter.ParamTestEnum.Equal)
        ' The balance test is passed as a raw expression with the value 0, not as a column
        ' comparison.
        db.AddSelectParameter("WriteAmount - ClrAmount > 0", 0, SearchParameter.ParamTestEnum.LikeString)
        db.AddSelectParameter("PrimaryEntityID", entityIDList, SearchParameter.ParamTestEnum.InList)
        ' The NoTest parameter adds no condition; it only supplies the ascending sort on
        ' PrimaryEntityID.
        db.AddSelectParameter("PrimaryEntityID", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending)
        db.DBSelectQuery(ClearResults, _ds, da)
    End Sub

    ''' <summary>
    ''' Clears the list, then loads posted, non-voided invoice-type transactions for the listed
    ''' customers, posted between StartDate and EndDate inclusive.
    ''' </summary>
    Public Sub GetInvoicesForCustomersBetweenDates(CustomersList As String, StartDate As Date, EndDate As Date)
        Dim da As IDbDataAdapter = GlobalSettings.Database.TableAdapters.Transactions.DataAdapter
        Dim db As Database = GlobalSettings.Database

        Me.Clear()
        ' Group 1 is an OR group, so any of the four types qualifies.
        db.AddSelectGroup(1, 0, SearchParameterGroup.LogicalOperationEnum.OrOperation)
        db.AddSelectParameter("TransactionType", Transaction.TransactionType.CustomerInvoice, SearchParameter.ParamTestEnum.Equal, , False, 1)
        db.AddSelectParameter("TransactionType", Transaction.TransactionType.POReceipt, SearchParameter.ParamTestEnum.Equal, , False, 1)
        db.AddSelectParameter("TransactionType", Transaction.TransactionType.PurchaseOrder, SearchParameter.ParamTestEnum.Equal, , False, 1)
        db.AddSelectParameter("TransactionType", Transaction.TransactionType.InventoryAdjust, SearchParameter.ParamTestEnum.Equal, , False, 1)
        db.AddSelectParameter("DatePosted", StartDate, SearchParameter.ParamTestEnum.GreaterThanOrEqual)
        db.AddSelectParameter("DatePosted", EndDate, SearchParameter.ParamTestEnum.LessThanOrEqual)
        db.AddSelectParameter("PrimaryEntityID", CustomersList, SearchParameter.ParamTestEnum.InList)
        db.AddSelectParameter("IsVoided", 0, SearchParameter.ParamTestEnum.Equal)
        db.AddSelectParameter("IsPosted", 1, SearchParameter.ParamTestEnum.Equal)

        db.DBSelectQuery(True, _ds, da)
    End Sub

    ''' <summary>
    ''' Loads the payments for the bill, then their parent transactions, and hides payments whose
    ''' parent is a Bill with CreditOrigTransID equal to BillTransactionID. For example, if parents
    ''' 10 and 11 are found and 11 is such a credit, the filter becomes "ParentTransactionID NOT IN
    ''' (11)".
    ''' </summary>
    Public Sub GetBillPayments_NotPartialCredits(BillTransactionID As Integer)
        Me.DBFind(True, DBFindEnum.BillPaymentsForBillID, BillTransactionID)

        'Exclude credits
        Dim parentTrans As New TransactionList
        parentTrans.DBFind(True, DBFindEnum.TransactionIDInList, BuildParentTransIDList)
        Dim creditTranStr As String = ""
        For Each c In parentTrans
            If c.Type = Transaction.TransactionType.Bill AndAlso c.CreditOrigTransID = BillTransactionID Then creditTranStr &= c.TransactionID & ","
        Next
        If creditTranStr.Length > 0 Then
            creditTranStr = creditTranStr.TrimEnd(","c)
            ActivateFilter("ParentTransactionID NOT IN (" & creditTranStr & ")", "DateWritten DESC", DataViewRowState.CurrentRows)
        Else
            ' With no credits found, the filter is still activated with an empty expression, so
            ' the DateWritten descending sort applies either way.
            ActivateFilter("", "DateWritten DESC", DataViewRowState.CurrentRows)
        End If
    End Sub

End Class
