''' <summary>
''' Wraps one row of the accounts dataset and exposes its columns as typed properties: Balance works
''' in whole cents and BalancePrecise in the stored decimal. The constructors either build a new row
''' with zeroed defaults, in a fresh or supplied dataset, or wrap an existing row; every path also
''' sets the base row, so the inherited save logic works on the same row. DBAdjust records a posted
''' adjustment between this account and another inside a database transaction. The balance methods
''' read journal entries and work backwards from the current balance to find a maximum or average
''' balance in cents over past days.
''' </summary>
Public Class Account
	Inherits TableBase

	''' <summary>
	''' Once a constructor finishes, this and the base class's _Baserow refer to the same row.
	''' </summary>
	Protected _row As clDatabase.dsAccounts.AccountsRow
	Public Enum GetAverageEnum As Integer
		AccountBalance = 0
		AccountDeposits
	End Enum
	''' <summary>
	''' Creates a dataset just for this account, so the new row has a table to belong to.
	''' </summary>
	Public Sub New()
		MyBase.NewPrep()
		Dim ds As New clDatabase.dsAccounts
		NewData(ds)
		NewPost()
	End Sub
	''' <summary>
	''' Wraps an existing row without changing any of its values.
	''' </summary>
	Public Sub New(ByRef row As clDatabase.dsAccounts.AccountsRow)
		MyBase.NewPrep()
		_row = row
		_Baserow = _row
		NewPost()
	End Sub
	Public Sub New(ByRef ds As clDatabase.dsAccounts)
		MyBase.NewPrep()
		NewData(ds)
		NewPost()
	End Sub
	''' <summary>
	''' These defaults fail Validate until AccountNumber and Type are set to 1 or more, and
	''' IsDebitBalance starts True. Adding the row to the table makes it part of ds.
	''' </summary>
	Public Sub NewData(ByRef ds As clDatabase.dsAccounts)
		_row = ds.Accounts.NewAccountsRow
		_Baserow = _row

		_row.EntityID = 0
		_row.AccountID = 0
		_row.Balance = 0
		_row.Type = 0
		_row.AccountNumber = 0
		_row.SubAccountKey = 0
		_row.IsDebitBalance = True
		_row.BankAccountID = 0

		ds.Accounts.AddAccountsRow(_row)
	End Sub
	''' <summary>
	''' Which 'owner' of this account.
	''' </summary>
	''' <value>Long</value>
	''' <returns>Long</returns>
	Public Property EntityID() As Long
		Get
			Return _row.EntityID
		End Get
		Set(ByVal Value As Long)
			' CInt throws OverflowException for values outside the Integer range before the column
			' is touched.
			_row.EntityID = CInt(Value)
		End Set
	End Property
	Public Property AccountID() As Long
		Get
			Return _row.AccountID
		End Get
		Set(ByVal Value As Long)
			_row.AccountID = Value
		End Set
	End Property
	''' <summary>
	''' Stored in the Type column; Validate rejects anything below 1, so Unspecified cannot be
	''' saved.
	''' </summary>
	Public Enum AccountType As Integer
		Unspecified = 0
		Asset = 1
		Liability = 2
		Income = 4
		Expense = 5
		Equity = 9
		CollectCommissary = 88
		Inventory = 99
	End Enum

	Public Property Balance() As Long
		Get
			' The column holds currency units, so 12.34 reads as 1234. CLng rounds halves to even,
			' so 12.345 reads as 1234.
			Return CLng(_row.Balance * 100)
		End Get
		Set(value As Long)
			' Dividing by 100 restores currency units, so 1234 is stored as 12.34.
			_row.Balance = CDec(value) / 100
		End Set
	End Property
	Public Property BalancePrecise() As Decimal
		Get
			Return _row.Balance
		End Get
		Set(value As Decimal)
			_row.Balance = value
		End Set
	End Property
	Public Property Type() As AccountType
		Get
			Return CType(_row.Type, AccountType)
		End Get
		Set(value As AccountType)
			_row.Type = value
		End Set
	End Property
	''' <summary>
	''' This column is separate from Type and holds an AccountList.AccountType value, which Validate
	''' requires to be at least 1.
	''' </summary>
	Public Property AccountNumber As AccountList.AccountType
		Get
			Return CType(_row.AccountNumber, AccountList.AccountType)
		End Get
		Set(value As AccountList.AccountType)
			_row.AccountNumber = value
		End Set
	End Property
	Public Property IsDebitBalance As Boolean
		Get
			Return _row.IsDebitBalance
		End Get
		Set(value As Boolean)
			_row.IsDebitBalance = value
		End Set
	End Property
	Public Property SubAccountKey() As Integer
		Get
			Return _row.SubAccountKey
		End Get
		Set(value As Integer)
			_row.SubAccountKey = value
		End Set
	End Property
	Public Property BankAccountID() As Integer
		Get
			Return _row.BankAccountID
		End Get
		Set(value As Integer)
			_row.BankAccountID = value
		End Set
	End Property
	''' <summary>
	''' Throws ArgumentException for the first rule broken. A resident-balances liability must also
	''' name a bank account.
	''' </summary>
	Protected Overrides Sub Validate()
		If _row.AccountNumber < 1 Then Throw New ArgumentException("Account Number must be specified.")
		If _row.EntityID < 0 Then Throw New ArgumentException("EntityID cannot be negative.")
		If _row.Type < 1 Then Throw New ArgumentException("Account Type must be specified.")
		If AccountNumber = AccountList.AccountType.LIAB_RESIDENT_BALANCES AndAlso BankAccountID = 0 Then Throw New ArgumentException("Bank account ID cannot be zero for the specified account type: " & CInt(AccountNumber))
	End Sub
	''' <summary>
	''' Takes the account's row out of the list it was loaded into, once its balance has been read
	''' or posted; nothing is deleted in the database.
	''' </summary>
	Public Sub Remove()
		' A Nothing or detached row has no table row collection to leave, so the call does
		' nothing.
		If _row IsNot Nothing AndAlso _row.RowState <> DataRowState.Detached Then _row.Table.Rows.Remove(_row)
	End Sub

	''' <summary>
	''' Only a manager may call this. This account is the debit side and CRAccount the credit side,
	''' and the result is the new transaction's ID.
	''' </summary>
	Public Function DBAdjust(ByRef Database As clDatabase.Database, ByRef MainTransaction As Transaction, _
				ByRef CRAccount As Account, ByVal Amount As Long, ByVal Comment As String, ByVal DateWritten As DateTime, ByVal DatePosted As DateTime, _
				Optional ByVal GUIDReference As String = "", Optional ByVal ReissueNumber As Long = 0, Optional ByVal OrigTransactionID As Long = 0) As Long
		Dim trans As Transaction

		' The permission check runs before the transaction is joined, so a refused call leaves
		' nothing to roll back.
		If GlobalSettings.CurrentUser.IsAllowed(User.UserAccessFlag.IsManager) = False Then Throw New libLockdown.SecurityException

		'Debit means subtract for assets and add for liabilities, regardless of the original DB or CR transactions.
		'CR means add for assets and subtract for liabilities.

		Try
			Database.JoinTransaction()
			trans = New Transaction

			trans.DBAccountID = AccountID
			trans.CRAccountID = CRAccount.AccountID
			trans.PrimaryEntityID = EntityID
			trans.SecEntityID = CRAccount.EntityID
			trans.Type = libLockdown.Transaction.TransactionType.AccountingAdjustment
			trans.WriteAmount = Amount
			trans.ClrAmount = Amount
			trans.CommentOrig = Comment
			trans.IsPosted = True
			trans.ReissueNumber = ReissueNumber
			trans.OrigTransactionID = OrigTransactionID
			trans.DateWritten = DateWritten
			trans.DatePosted = DatePosted
			' An empty GUIDReference leaves the transaction's reference unset.
			If GUIDReference.Length > 0 Then trans.GUIDReference = GUIDReference
			' When MainTransaction is given, this adjustment is linked under it; otherwise it has
			' no parent.
			If Not MainTransaction Is Nothing Then trans.ParentTransactionID = MainTransaction.TransactionID
			' Saving and posting both happen inside the joined transaction, so a failure in either
			' is rolled back in the handler.
			trans.DBNew(Nothing)
			trans.Post(True)
			Database.CommitTransaction()
			Return trans.TransactionID
		Catch ex As Exception
			Database.RollbackTransaction()
			' Callers receive the innermost exception, not any wrapper around it.
			Throw ex.GetBaseException
			Return 0
		End Try

	End Function
	Protected Overrides Sub DBSave(ByRef rows() As DataRow)
		Dim bCacheMissed As Boolean = False
		' When there is no cache, all rows go straight to the table adapter.
		If GlobalSettings.AccountCache Is Nothing Then
			GlobalSettings.Database.TableAdapters.Accounts.Update(rows)
		Else
			Dim AcctLib As Account
			Dim row As clDatabase.dsAccounts.AccountsRow
			For Each row In rows
				AcctLib = GlobalSettings.AccountCache.Find(AccountList.FindEnum.ByID, row.AccountID)
				' The first row missing from the cache triggers a single Update of every row;
				' bCacheMissed stops later misses from updating again.
				If AcctLib Is Nothing And bCacheMissed = False Then
					GlobalSettings.Database.TableAdapters.Accounts.Update(rows)
					bCacheMissed = True
				End If
				If Not AcctLib Is Nothing Then
					' The cached account's row is removed before the saved row is added in its
					' place.
					GlobalSettings.AccountCache.RemoveRow(AcctLib.DataRow)
				End If
				Dim dr As DataRow = row
				GlobalSettings.AccountCache.AddRow(dr)
				row = dr
			Next
		End If

	End Sub
	''' <summary>
	''' Returns cents: the highest balance on the account's own side between StartDate and EndDate,
	''' and never less than the balance at StartDate.
	''' </summary>
	Public Function GetMaxBalanceForRange(ByVal StartDate As Date, ByVal EndDate As Date) As Integer
		Dim sSQL As String
		Dim iMaxBal As Integer
		' prm(3) gives four slots, 0 to 3. The last one is filled once the start balance is known.
		Dim prm(3) As SqlClient.SqlParameter
		Dim objScalar As Object
		Dim clChanges As New clDatabase.AccountChanges
		Dim iDayChange As Double = 0
		Dim iBalanceChange As Integer
		Dim decDayHourMin As Decimal

		prm(0) = New SqlClient.SqlParameter("@AccountID", AccountID)
		prm(1) = New SqlClient.SqlParameter("@DateStart", StartDate)
		prm(2) = New SqlClient.SqlParameter("@EndDate", EndDate)

		'.SinceDate is inclusive, which is what we need here.
		clChanges.SinceDate = StartDate
		' Loads only this account's changes from StartDate onward, so subtracting them from the
		' current balance gives the balance at StartDate.
		clChanges.LoadChangesByAccountID(GlobalSettings.Database, True, AccountID, 0)
		'This gets the change after startdate (not overriding the *EndDate* with *Date.Now*)
		iBalanceChange = clChanges.GetBalanceChangeByID(AccountID, IsDebitBalance)
		' Start balance in cents, for example a current 5000 with 1200 of changes since gives
		' 3800, sent to the query as 38.00 (negated for a debit balance).
		iDayChange = Balance - iBalanceChange
		decDayHourMin = iDayChange / 100
		prm(3) = New SqlClient.SqlParameter("@StartBalance", If(IsDebitBalance, -decDayHourMin, decDayHourMin))

		' For every journal entry in the range, this computes the running balance up to that
		' entry, then takes the largest on the account's side (the smallest credit-side value for
		' a debit balance).
		sSQL = _
		  "SELECT " & If(IsDebitBalance, "MIN", "MAX") & "(t.Balance) " & _
		  "FROM (" & _
		  "SELECT (SELECT (@StartBalance + SUM(CRAmount) - SUM(DBAmount))" & _
					"FROM Journal AS jprev " & _
					"WHERE jprev.DatePosted <= j.DatePosted AND jprev.EntryID <= j.EntryID AND jprev.AccountID = @AccountID" & _
					" AND jprev.DatePosted >= @DateStart" & _
					" AND jprev.DatePosted <= @EndDate" & _
				") AS Balance " & _
			"FROM Journal AS j " & _
			"WHERE AccountID = @AccountID" & _
			" AND DatePosted >= @DateStart AND DatePosted <= @EndDate" & _
			") AS t"
		objScalar = GlobalSettings.Database.SQLScalar(sSQL, prm)
		' With no journal entries in the range, the aggregate is NULL, so the current Balance is
		' used.
		If GetType(DBNull) Is objScalar.GetType Then
			iMaxBal = Balance
		Else
			' For a debit balance the query runs on negated values and takes MIN, so flipping the
			' sign after converting to cents yields the largest actual balance.
			iMaxBal = CInt(DBToDouble(objScalar) * 100)
			If IsDebitBalance Then iMaxBal *= -1
		End If
		' Keeps the result from falling below the starting balance.
		If iMaxBal < iDayChange Then iMaxBal = CInt(iDayChange)

		Return iMaxBal
	End Function
	Public Function GetAverageDailyBalance(ByVal StartDate As Date) As Integer
		' Averages from StartDate through today.
		Return GetAverageDailyBalance(StartDate, modMisc.DateToday)
	End Function
	''' <summary>
	''' Returns the average closing balance in cents per calendar day from StartDate to EndDate,
	''' both inclusive, rebuilt by undoing daily journal changes from today backwards.
	''' </summary>
	Public Function GetAverageDailyBalance(ByVal StartDate As Date, ByVal EndDate As Date) As Integer
		Dim rdr As SqlClient.SqlDataReader = Nothing
		Dim iMaxBal As Integer = Balance
		Dim iDayChange As Integer
		Dim hshDayChanges As Hashtable = New Hashtable()
		Dim iAverage As Integer = 0

		Try
			'Day,Change = Temp
			rdr = GlobalSettings.Database.GetReader("SELECT dateadd(day, datediff(day, 0, dateposted), 0) as DayPosted, " & _
			   "SUM(DBAmount) - sum(CRAmount) as Changes" & _
			   " FROM Journal" & _
			   " WHERE Accountid = " & AccountID & _
			   "  GROUP BY dateadd(day, datediff(day, 0, dateposted), 0)" & _
			   " ORDER BY DayPosted DESC")
			' Each row is one posting day's net debit minus credit in currency units.
			Do While rdr.Read
				If IsDebitBalance Then
					iDayChange = rdr("Changes")
				Else
					iDayChange = rdr("Changes") * -1
				End If
				' Each posting day maps to the amount in cents that undoes its change on this account's
				' side; GROUP BY gives one row per day, so keys are never duplicated.
				hshDayChanges.Add(DBToDate(rdr("DayPosted")), CInt(DBToDouble(rdr("Changes")) * 100) * If(IsDebitBalance, -1, 1))
			Loop

			Dim iCurDay As Date = Date.Today
			Dim iCurBal As Integer = iMaxBal
			Dim decSum As Long
			' The walk always starts at today, because the current Balance is today's closing
			' balance.
			Do Until iCurDay < StartDate.Date
				' Days after EndDate add nothing to the sum but still undo their changes, so the
				' balance is right when the range begins.
				If iCurDay <= EndDate.Date Then
					decSum += iCurBal
				End If
				' Once a day's closing balance is counted, undoing that day's change gives the
				' previous day's closing balance.
				If hshDayChanges.Contains(iCurDay) Then
					iCurBal += hshDayChanges.Item(iCurDay)
				End If
				iCurDay = iCurDay.Subtract(New TimeSpan(1, 0, 0, 0))
			Loop
			' Example: a range of today and the two days before, with a balance of 1000 and
			' today's change undone as -300, sums to 1000 + 700 + 700 = 2400, and 2400 / 3 = 800.
			' The quotient is rounded on conversion to Integer.
			iAverage = decSum / (Math.Ceiling(EndDate.Date.Subtract(StartDate.Date).TotalDays + 1))
		Finally
			If Not rdr Is Nothing AndAlso rdr.IsClosed = False Then rdr.Close()
		End Try
		Return iAverage
	End Function

	''' <summary>
	''' Like GetAverageDailyBalance, but only the listed dates count toward the average.
	''' </summary>
	Public Function GetAverageDailyBalanceForDateList(ByVal DateList As List(Of Date)) As Integer
		Dim rdr As SqlClient.SqlDataReader = Nothing
		Dim iMaxBal As Integer = Balance
		Dim iDayChange As Integer
		' The earliest listed date sets how far back the walk from today must go.
		Dim dtMinDate As Date = (From F In DateList Order By F).FirstOrDefault
		Dim hshDayChanges As Hashtable = New Hashtable()
		Dim iAverage As Integer = 0

		Try
			'Day,Change = Temp
			rdr = GlobalSettings.Database.GetReader("SELECT dateadd(day, datediff(day, 0, dateposted), 0) as DayPosted, " & _
			   "SUM(DBAmount) - sum(CRAmount) as Changes" & _
			   " FROM Journal" & _
			   " WHERE Accountid = " & AccountID & _
			   "  GROUP BY dateadd(day, datediff(day, 0, dateposted), 0)" & _
			   " ORDER BY DayPosted DESC")
			Do While rdr.Read
				If IsDebitBalance Then
					iDayChange = rdr("Changes")
				Else
					iDayChange = rdr("Changes") * -1
				End If
				hshDayChanges.Add(DBToDate(rdr("DayPosted")), CInt(DBToDouble(rdr("Changes")) * 100) * If(IsDebitBalance, -1, 1))
			Loop

			Dim iCurDay As Date = Date.Today
			Dim iCurBal As Integer = iMaxBal
			Dim decSum As Long
			Do Until iCurDay < dtMinDate.Date
				' List.Contains needs an exact match, so only listed dates with no time part line
				' up with the midnight values of iCurDay.
				If DateList.Contains(iCurDay) Then
					decSum += iCurBal
				End If
				If hshDayChanges.Contains(iCurDay) Then
					iCurBal += hshDayChanges.Item(iCurDay)
				End If
				iCurDay = iCurDay.Subtract(New TimeSpan(1, 0, 0, 0))
			Loop
			' The divisor is the number of list entries, not the number of days walked.
			iAverage = decSum / DateList.Count
		Finally
			If Not rdr Is Nothing AndAlso rdr.IsClosed = False Then rdr.Close()
		End Try
		Return iAverage
	End Function

	''' <summary>
	''' Sets the balance side from the account type before insert. Other types keep the current
	''' flag, which NewData sets to True.
	''' </summary>
	Protected Overrides Sub DBNewPrep()
		Select Case Type
			Case AccountType.Asset
				_row.IsDebitBalance = True
			Case AccountType.Equity
				_row.IsDebitBalance = False
			Case AccountType.Expense
				_row.IsDebitBalance = True
			Case AccountType.Income
				_row.IsDebitBalance = False
			Case AccountType.Liability
				_row.IsDebitBalance = False
		End Select
	End Sub
End Class
