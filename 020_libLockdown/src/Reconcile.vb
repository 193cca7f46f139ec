Imports clDatabase
Imports libLockdown.modMisc

''' <summary>
''' One bank statement of a bank account: its balances, additions and deductions, and the checks and
''' deposits cleared against it (the transactions whose ReconcileID is this reconcile's).
''' </summary>
Public Class Reconcile
	Inherits TableBase

	Public Enum ReconcileItemGroupEnum
		Deposits = 0
		Checks = 1
		OutstandingDeposits = 2
		OutstandingChecks = 3
		VoidedDeposits = 4
		VoidedChecks = 5
		rsgTransactions = 6
	End Enum

	Protected _row As dsReconciles.ReconcilesRow
	Private _Transactions As TransactionList

	Public Sub New()
		MyBase.New()
		NewPrep()
		Dim ds As New dsReconciles
		NewData(ds)
		NewPost()
	End Sub

	Public Sub New(ByRef row As dsReconciles.ReconcilesRow)
		NewPrep()
		_row = row
		_Baserow = _row
		NewPost()
	End Sub

	Public Sub New(ByRef ds As dsReconciles)
		NewPrep()
		NewData(ds)
		NewPost()
	End Sub

	Public Sub NewData(ByRef ds As dsReconciles)
		_row = ds.Reconciles.NewReconcilesRow
		_Baserow = _row

		_row.UserID = 0
		_row.BankAccountID = 0
		_row.StatementDate = DateNow
		_row("StartBalanceStmt") = 0
		_row("EndBalanceStmt") = 0
		_row("StartBalanceReg") = 0
		_row("EndBalanceReg") = 0
		_row.AmountDeductions = 0
		_row.AmountAdditions = 0
		_row.DeductionComment = ""
		_row.AdditionComment = ""
		_row.ReconcileComment = ""
		_row.ReconcileDate = DateNow
		ds.Reconciles.AddReconcilesRow(_row)
	End Sub

	Public ReadOnly Property ReconcileID() As Integer
		Get
			Return _row.ReconcileID
		End Get
	End Property

	Public Property BankAccountID() As Integer
		Get
			Return _row.BankAccountID
		End Get
		Set(ByVal Value As Integer)
			_row.BankAccountID = Value
		End Set
	End Property

	Public Property StatementDate() As Date
		Get
			Return _row.StatementDate
		End Get
		Set(ByVal Value As Date)
			_row.StatementDate = Value
		End Set
	End Property

	Public Property StartBalanceStatement() As Integer
		Get
			Return CInt(_row("StartBalanceStmt"))
		End Get
		Set(ByVal Value As Integer)
			_row("StartBalanceStmt") = Value
		End Set
	End Property

	Public Property EndBalanceStatement() As Integer
		Get
			Return CInt(_row("EndBalanceStmt"))
		End Get
		Set(ByVal Value As Integer)
			_row("EndBalanceStmt") = Value
		End Set
	End Property

	''' <summary>
	''' The register's (book) balance of the bank account at the statement date, worked out when the
	''' statement is saved.
	''' </summary>
	Public ReadOnly Property EndBalanceRegister() As Integer
		Get
			Return CInt(_row("EndBalanceReg"))
		End Get
	End Property

	Public Property AmountDeductions() As Integer
		Get
			Return _row.AmountDeductions
		End Get
		Set(ByVal Value As Integer)
			_row.AmountDeductions = Value
		End Set
	End Property

	Public Property AmountAdditions() As Integer
		Get
			Return _row.AmountAdditions
		End Get
		Set(ByVal Value As Integer)
			_row.AmountAdditions = Value
		End Set
	End Property

	Public Property DeductionComment() As String
		Get
			Return _row.DeductionComment
		End Get
		Set(ByVal Value As String)
			_row.DeductionComment = TruncateStringForDB(_row, "DeductionComment", Value, False)
		End Set
	End Property

	Public Property AdditionComment() As String
		Get
			Return _row.AdditionComment
		End Get
		Set(ByVal Value As String)
			_row.AdditionComment = TruncateStringForDB(_row, "AdditionComment", Value, False)
		End Set
	End Property

	Public Property ReconcileComment() As String
		Get
			Return _row.ReconcileComment
		End Get
		Set(ByVal Value As String)
			_row.ReconcileComment = TruncateStringForDB(_row, "ReconcileComment", Value, False)
		End Set
	End Property

	Private Shared ReadOnly CheckTypes As String = CInt(Transaction.TransactionType.Check) & "," & CInt(Transaction.TransactionType.CheckReissue) & "," & CInt(Transaction.TransactionType.ACH)
	Private Shared ReadOnly DepositTypes As String = CInt(Transaction.TransactionType.Deposit) & "," & CInt(Transaction.TransactionType.DepositReissue) & "," & CInt(Transaction.TransactionType.ACHDeposit)

	''' <summary>
	''' Loads the statement's items: the checks and deposits cleared against it, and those of its bank
	''' account posted by the statement date that no statement has cleared yet (outstanding).
	''' </summary>
	Public Function LoadTransactions() As TransactionList
		Dim db As Database = Globals.GlobalSettings.Database
		Dim da As SqlClient.SqlDataAdapter = CType(db.TableAdapters.Transactions.DataAdapter, SqlClient.SqlDataAdapter)
		_Transactions = New TransactionList
		If ReconcileID > 0 Then
			db.DBSelectQuery(True, _Transactions.BaseDataset, da, "ReconcileID", ReconcileID, SearchParameter.ParamTestEnum.Equal)
		End If
		db.AddSelectParameter("BankAccountID", BankAccountID)
		db.AddSelectParameter("ReconcileID", 0)
		db.AddSelectParameter("TransactionType", "(" & CheckTypes & "," & DepositTypes & ")", SearchParameter.ParamTestEnum.InList)
		db.AddSelectParameter("DatePosted", StatementDate.Date.AddDays(1), SearchParameter.ParamTestEnum.LessThan)
		db.DBSelectQuery(False, _Transactions.BaseDataset, da)
		Return _Transactions
	End Function

	''' <summary>
	''' The row filter of one group of the items that LoadTransactions reads.
	''' </summary>
	Public Function ItemGroupFilter(ByVal Group As ReconcileItemGroupEnum) As String
		Dim Mine As String = "ReconcileID = " & ReconcileID
		Select Case Group
			Case ReconcileItemGroupEnum.Deposits
				Return Mine & " AND IsVoided = False AND TransactionType IN (" & DepositTypes & ")"
			Case ReconcileItemGroupEnum.Checks
				Return Mine & " AND IsVoided = False AND TransactionType IN (" & CheckTypes & ")"
			Case ReconcileItemGroupEnum.OutstandingDeposits
				Return "ReconcileID = 0 AND IsVoided = False AND TransactionType IN (" & DepositTypes & ")"
			Case ReconcileItemGroupEnum.OutstandingChecks
				Return "ReconcileID = 0 AND IsVoided = False AND TransactionType IN (" & CheckTypes & ")"
			Case ReconcileItemGroupEnum.VoidedDeposits
				Return Mine & " AND IsVoided = True AND TransactionType IN (" & DepositTypes & ")"
			Case ReconcileItemGroupEnum.VoidedChecks
				Return Mine & " AND IsVoided = True AND TransactionType IN (" & CheckTypes & ")"
			Case Else
				Return Mine & " AND IsVoided = False"
		End Select
	End Function

	Public Function ItemGroupName(ByVal Group As Object) As String
		Select Case CType(CInt(Group), ReconcileItemGroupEnum)
			Case ReconcileItemGroupEnum.Deposits : Return "Cleared Deposits"
			Case ReconcileItemGroupEnum.Checks : Return "Cleared Checks"
			Case ReconcileItemGroupEnum.OutstandingDeposits : Return "Outstanding Deposits"
			Case ReconcileItemGroupEnum.OutstandingChecks : Return "Outstanding Checks"
			Case ReconcileItemGroupEnum.VoidedDeposits : Return "Voided Deposits"
			Case ReconcileItemGroupEnum.VoidedChecks : Return "Voided Checks"
			Case Else : Return "Transactions"
		End Select
	End Function

	Private Function GroupAmount(ByVal Group As ReconcileItemGroupEnum) As Long
		If _Transactions Is Nothing Then LoadTransactions()
		Return CLng(_Transactions.Compute("Sum(WriteAmount)", ItemGroupFilter(Group)))
	End Function

	Public ReadOnly Property ClearedDepositAmount() As Long
		Get
			Return GroupAmount(ReconcileItemGroupEnum.Deposits)
		End Get
	End Property

	Public ReadOnly Property ClearedCheckAmount() As Long
		Get
			Return GroupAmount(ReconcileItemGroupEnum.Checks)
		End Get
	End Property

	Public ReadOnly Property OutstandingDepositAmount() As Long
		Get
			Return GroupAmount(ReconcileItemGroupEnum.OutstandingDeposits)
		End Get
	End Property

	Public ReadOnly Property OutstandingCheckAmount() As Long
		Get
			Return GroupAmount(ReconcileItemGroupEnum.OutstandingChecks)
		End Get
	End Property

	Public ReadOnly Property VoidedDepositsAmount() As Long
		Get
			Return GroupAmount(ReconcileItemGroupEnum.VoidedDeposits)
		End Get
	End Property

	Public ReadOnly Property VoidedChecksAmount() As Long
		Get
			Return GroupAmount(ReconcileItemGroupEnum.VoidedChecks)
		End Get
	End Property

	''' <summary>
	''' The bank's balance worked out from the statement: start, plus additions and cleared deposits,
	''' less deductions and cleared checks. It equals EndBalanceStatement when the statement balances.
	''' </summary>
	Public ReadOnly Property EndBalance() As Long
		Get
			Return StartBalanceStatement + AmountAdditions - AmountDeductions + ClearedDepositAmount - ClearedCheckAmount
		End Get
	End Property

	''' <summary>
	''' The register's balance less the deposits the bank has not seen, plus the checks it has not paid.
	''' </summary>
	Public ReadOnly Property EndAdjustedBalance() As Long
		Get
			Return EndBalanceRegister - OutstandingDepositAmount + OutstandingCheckAmount
		End Get
	End Property

	''' <summary>
	''' Clears the transaction against this statement (Clear True) or takes it off again (False), and
	''' saves the transaction.
	''' </summary>
	Public Sub AddClearedItem(ByVal Trans As Transaction, ByVal Clear As Boolean)
		If Clear Then
			Trans.ReconcileID = ReconcileID
			Trans.IsCleared = True
			Trans.DateCleared = StatementDate
		Else
			Trans.ReconcileID = 0
			Trans.IsCleared = False
		End If
		Trans.DBUpdate(Nothing)
		_Transactions = Nothing
	End Sub

	''' <summary>
	''' Clears against this statement the items of its bank account that a bank file marked cleared
	''' (IsBankCleared) by the statement date.
	''' </summary>
	Public Sub ClearImportedItems()
		Dim db As Database = Globals.GlobalSettings.Database
		Dim da As SqlClient.SqlDataAdapter = CType(db.TableAdapters.Transactions.DataAdapter, SqlClient.SqlDataAdapter)
		Dim Imported As New TransactionList
		db.AddSelectParameter("BankAccountID", BankAccountID)
		db.AddSelectParameter("IsBankCleared", True)
		db.AddSelectParameter("IsCleared", False)
		db.AddSelectParameter("IsVoided", False)
		db.AddSelectParameter("DateCleared", StatementDate.Date.AddDays(1), SearchParameter.ParamTestEnum.LessThan)
		db.DBSelectQuery(True, Imported.BaseDataset, da)
		Dim Items As New List(Of Transaction)(Imported)
		For Each Trans As Transaction In Items
			AddClearedItem(Trans, True)
		Next
	End Sub

	''' <summary>
	''' The register balance at the statement date: the bank account's live deposits and bank credits
	''' less its checks and bank charges, posted by that date.
	''' </summary>
	Private Sub SetRegisterBalance()
		Dim Credits As String = DepositTypes & "," & CInt(Transaction.TransactionType.BankInterest) & "," & CInt(Transaction.TransactionType.BankMiscCredit)
		Dim Debits As String = CheckTypes & "," & CInt(Transaction.TransactionType.BankServiceCharge) & "," & CInt(Transaction.TransactionType.BankMiscDebit)
		Dim Sql As String = "SELECT SUM(CASE WHEN TransactionType IN (" & Credits & ") THEN WriteAmount WHEN TransactionType IN (" & Debits & ") THEN -WriteAmount ELSE 0 END) FROM Transactions WHERE BankAccountID = @BankAccountID AND IsVoided = 0 AND DatePosted < @EndDate"
		Dim Params() As SqlClient.SqlParameter = {New SqlClient.SqlParameter("@BankAccountID", BankAccountID), New SqlClient.SqlParameter("@EndDate", StatementDate.Date.AddDays(1))}
		Dim Total As Object = Globals.GlobalSettings.Database.SQLScalar(Sql, Params)
		_row("EndBalanceReg") = If(Total Is Nothing OrElse IsDBNull(Total), 0, CInt(Total))
	End Sub

	Protected Overrides Sub DBNewPrep()
		_row.UserID = Globals.GlobalSettings.CurrentUser.UserID
		SetRegisterBalance()
	End Sub

	Protected Overrides Function DBUpdatePrep() As Object
		SetRegisterBalance()
		Return Nothing
	End Function

	Protected Overrides Sub DBSave(ByRef rows() As DataRow)
		DBSaveHandler(Globals.GlobalSettings.Database.TableAdapters.Reconciles.DataAdapter, rows)
	End Sub

End Class
