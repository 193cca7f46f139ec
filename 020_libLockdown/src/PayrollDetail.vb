''' <summary>
''' PayrollDetail wraps one typed PayrollDetailsRow, and every property reads or writes that row's
''' column directly. PayrollDetailList owns a dsPayrollDetails dataset and loads rows into it
''' through its DBFind overloads. Each indexer or enumerator access builds a fresh PayrollDetail
''' around the stored row, so wrappers carry no state beyond the row itself. A new detail either
''' gets a defaulted row added to a dataset (a private one, or the list's through NewPayrollDetail)
''' or wraps a row that already exists. Saving hands the rows to the base DBSaveHandler with the
''' PayrollDetails adapter, and Validate rejects any row whose TransactionID is not positive.
''' </summary>
Public Class PayrollDetail
	Inherits TableBase 'required for generic collection!

	''' <summary>
	''' Every property goes through this row, and _Baserow is pointed at the same object so the base
	''' class works on the same data.
	''' </summary>
	Protected _row As clDatabase.dsPayrollDetails.PayrollDetailsRow

#Region "Creation - Deletion"

	''' <summary>
	''' Each constructor places the row assignment between NewPrep and NewPost. This one gives the
	''' new row its own dataset, so the row belongs to no PayrollDetailList's table.
	''' </summary>
	Public Sub New()
		MyBase.New()

		NewPrep()
		Dim ds As New clDatabase.dsPayrollDetails
		Me.NewData(ds)
		NewPost()
	End Sub

	''' <summary>
	''' Wraps the row passed in without copying it, so setting a property changes that row inside
	''' whatever table holds it. The list's indexer and enumerator use this constructor.
	''' </summary>
	Public Sub New(ByRef row As clDatabase.dsPayrollDetails.PayrollDetailsRow)
		MyBase.New()

		NewPrep()

		_row = row
		_Baserow = _row

		NewPost()
	End Sub

	''' <summary>
	''' Adds the new row to the given dataset. PayrollDetailList.NewPayrollDetail passes its own
	''' dataset here, so the row shows up in the list right away.
	''' </summary>
	Public Sub New(ByRef ds As clDatabase.dsPayrollDetails)
		MyBase.New()

		NewPrep()
		Me.NewData(ds)
		NewPost()
	End Sub

	''' <summary>
	''' Creates a row from the table and fills every column except PayrollDetailID, so no typed
	''' getter meets DBNull. It then adds the row, which leaves it in the Added state for the next
	''' save. PayrollDetailID comes from the table's autoincrement, and inside a PayrollDetailList
	''' that value is negative.
	''' </summary>
	Public Sub NewData(ByRef ds As clDatabase.dsPayrollDetails)
		_row = ds.PayrollDetails.NewPayrollDetailsRow
		_Baserow = _row

		' A TransactionID of 0 fails Validate, so the caller has to set a real transaction before
		' saving.
		_row.TransactionID = 0
		' The 1/1/1900 dates stay in place until the caller assigns the real pay period bounds.
		_row.PayPeriodStartDate = #1/1/1900#
		_row.PayPeriodEndDate = #1/1/1900#
		_row.MonthlyRate = 0
		_row.DaysPaid = 0
		_row.DailyRate = 0
		_row.HoursPaid = 0
		_row.HourlyRate = 0
		_row.OTHoursPaid = 0
		_row.OTHourlyRate = 0
		_row.BonusHoursPaid = 0
		_row.BonusHourlyRate = 0
		_row.BonusAmount = 0
		_row.Wk1Hours = 0
		_row.Wk2Hours = 0
		_row.Wk3Hours = 0
		_row.Wk4Hours = 0
		_row.Wk5Hours = 0
		_row.Wk6Hours = 0
		_row.Comment = String.Empty

		ds.PayrollDetails.AddPayrollDetailsRow(_row)
	End Sub

#End Region 'Creation - Deletion

#Region "Public Properties"

	Public ReadOnly Property PayrollDetailID As Integer
		Get
			Return _row.PayrollDetailID
		End Get
	End Property
	Public Property TransactionID As Integer
		Get
			Return _row.TransactionID
		End Get
		Set(value As Integer)
			_row.TransactionID = value
		End Set
	End Property
	Public Property PayPeriodStartDate As DateTime
		Get
			Return _row.PayPeriodStartDate
		End Get
		Set(value As DateTime)
			_row.PayPeriodStartDate = value
		End Set
	End Property
	Public Property PayPeriodEndDate As DateTime
		Get
			Return _row.PayPeriodEndDate
		End Get
		Set(value As DateTime)
			_row.PayPeriodEndDate = value
		End Set
	End Property
	''' <summary>
	''' Rates and BonusAmount are Integer while the hour fields are Decimal. So 7.5 hours can be
	''' stored, but every rate is a whole number.
	''' </summary>
	Public Property MonthlyRate As Integer
		Get
			Return _row.MonthlyRate
		End Get
		Set(value As Integer)
			_row.MonthlyRate = value
		End Set
	End Property
	Public Property DaysPaid As Integer
		Get
			Return _row.DaysPaid
		End Get
		Set(value As Integer)
			_row.DaysPaid = value
		End Set
	End Property
	Public Property DailyRate As Integer
		Get
			Return _row.DailyRate
		End Get
		Set(value As Integer)
			_row.DailyRate = value
		End Set
	End Property
	Public Property HoursPaid As Decimal
		Get
			Return _row.HoursPaid
		End Get
		Set(value As Decimal)
			_row.HoursPaid = value
		End Set
	End Property
	Public Property HourlyRate As Integer
		Get
			Return _row.HourlyRate
		End Get
		Set(value As Integer)
			_row.HourlyRate = value
		End Set
	End Property
	Public Property OTHoursPaid As Decimal
		Get
			Return _row.OTHoursPaid
		End Get
		Set(value As Decimal)
			_row.OTHoursPaid = value
		End Set
	End Property
	Public Property OTHourlyRate As Integer
		Get
			Return _row.OTHourlyRate
		End Get
		Set(value As Integer)
			_row.OTHourlyRate = value
		End Set
	End Property
	Public Property BonusHoursPaid As Decimal
		Get
			Return _row.BonusHoursPaid
		End Get
		Set(value As Decimal)
			_row.BonusHoursPaid = value
		End Set
	End Property
	Public Property BonusHourlyRate As Integer
		Get
			Return _row.BonusHourlyRate
		End Get
		Set(value As Integer)
			_row.BonusHourlyRate = value
		End Set
	End Property
	Public Property BonusAmount As Integer
		Get
			Return _row.BonusAmount
		End Get
		Set(value As Integer)
			_row.BonusAmount = value
		End Set
	End Property
	Public Property Wk1Hours As Decimal
		Get
			Return _row.Wk1Hours
		End Get
		Set(value As Decimal)
			_row.Wk1Hours = value
		End Set
	End Property
	Public Property Wk2Hours As Decimal
		Get
			Return _row.Wk2Hours
		End Get
		Set(value As Decimal)
			_row.Wk2Hours = value
		End Set
	End Property
	Public Property Wk3Hours As Decimal
		Get
			Return _row.Wk3Hours
		End Get
		Set(value As Decimal)
			_row.Wk3Hours = value
		End Set
	End Property
	Public Property Wk4Hours As Decimal
		Get
			Return _row.Wk4Hours
		End Get
		Set(value As Decimal)
			_row.Wk4Hours = value
		End Set
	End Property
	Public Property Wk5Hours As Decimal
		Get
			Return _row.Wk5Hours
		End Get
		Set(value As Decimal)
			_row.Wk5Hours = value
		End Set
	End Property
	Public Property Wk6Hours As Decimal
		Get
			Return _row.Wk6Hours
		End Get
		Set(value As Decimal)
			_row.Wk6Hours = value
		End Set
	End Property
	Public Property Comment As String
		Get
			Return _row.Comment
		End Get
		Set(value As String)
			' Only Comment passes through modMisc.TruncateStringForDB, which receives the row and
			' the column name. The other properties assign the value unchanged.
			_row.Comment = modMisc.TruncateStringForDB(_row, "Comment", value)
		End Set
	End Property
#End Region 'Public Properties

#Region "Overrides"

	Protected Overrides Sub Validate()
		' The default of 0 from NewData, and any negative value, raises an ArgumentException.
		If _row.TransactionID < 1 Then
			Throw New ArgumentException("TransactionID must be specified.")
		End If
	End Sub

	Protected Overrides Sub DBSave(ByRef rows() As DataRow)
		' The adapter comes from the global Database object, so every PayrollDetail saves through
		' the same PayrollDetails data adapter.
		DBSaveHandler(Globals.GlobalSettings.Database.TableAdapters.PayrollDetails.DataAdapter, rows)
	End Sub

#End Region 'Overrides

#Region "Public Types"

	Enum BondStatuses
		Unpaid
		ReleasedToAgency
		PaidAtClerk
		PaidElsewhere
		Cancelled
		PaidAtFacility
		ConvertedToSignature
	End Enum

#End Region 'Public Types

End Class

Public Class PayrollDetailList
	Inherits TableCollectionBase(Of PayrollDetail)


	''' <summary>
	''' The list's only storage. Every PayrollDetail handed out wraps a row in _table, and _table is
	''' _ds.PayrollDetails.
	''' </summary>
	Protected _ds As clDatabase.dsPayrollDetails
	Protected _table As clDatabase.dsPayrollDetails.PayrollDetailsDataTable

	Public Sub New()
		MyBase.New()

		_ds = New clDatabase.dsPayrollDetails
		_table = _ds.PayrollDetails

		Dim c As DataColumn
		' The first autoincrement column found gets seed -1 and step -1. Rows created locally then
		' number -1, -2, -3 and so on, which keeps them apart from the positive IDs the All query
		' loads.
		For Each c In _ds.Tables(0).Columns
			If c.AutoIncrement Then
				c.AutoIncrementSeed = -1
				c.AutoIncrementStep = -1
				Exit For
			End If
		Next

		' Hands the dataset and table to TableCollectionBase so the base members work on the same
		' storage.
		_Baseds = _ds
		Basetable = _table
	End Sub

#Region "Creation - Deletion"

	''' <summary>
	''' The row is added to _ds at once, so Count and enumeration include it before any save.
	''' </summary>
	Public Function NewPayrollDetail() As PayrollDetail
		Return New PayrollDetail(_ds)
	End Function

	Public Enum DBFindEnum
		ByID = 1
		All = 2
		ByTransactionID
		ByTransactionIDList
		LatestForEntityID
	End Enum

	''' <summary>
	''' ClearRecords empties the in-memory rows and is passed on to DBSelectQuery. Value holds an
	''' ID, a TransactionID, a list for the InList test, or a SecEntityID, depending on Type.
	''' </summary>
	Public Function DBFind(ClearRecords As Boolean, Type As DBFindEnum, Value As Object)
		Dim db As clDatabase.Database
		Dim da As IDbDataAdapter
		db = Globals.GlobalSettings.Database
		da = Globals.GlobalSettings.Database.TableAdapters.PayrollDetails.DataAdapter

		If ClearRecords Then Clear()
		' Resets the base cursor, since the rows under it may have just been replaced.
		_iCurrentRow = 0

		Select Case Type
			Case PayrollDetailList.DBFindEnum.ByID
				db.DBSelectQuery(ClearRecords, _ds, da, "PayrollDetailID", Value, clDatabase.SearchParameter.ParamTestEnum.Equal)

			Case PayrollDetailList.DBFindEnum.All
				' PayrollDetailID > 0 serves as the match-all condition for All.
				db.DBSelectQuery(ClearRecords, _ds, da, "PayrollDetailID", "0", clDatabase.SearchParameter.ParamTestEnum.GreaterThan)

			Case PayrollDetailList.DBFindEnum.ByTransactionID
				db.DBSelectQuery(ClearRecords, _ds, da, "TransactionID", Value, clDatabase.SearchParameter.ParamTestEnum.Equal)

			Case PayrollDetailList.DBFindEnum.ByTransactionIDList
				db.AddSelectParameter("TransactionID", Value, clDatabase.SearchParameter.ParamTestEnum.InList)
				db.DBSelectQuery(ClearRecords, _ds, da)

			Case PayrollDetailList.DBFindEnum.LatestForEntityID
				' Joins Transactions to filter on SecEntityID. Rows are ordered by
				' PayPeriodEndDate descending, with 1 passed as the last argument to
				' DBSelectQuery.
				db.AddJoinParameter("PayrollDetails.TransactionID", "Transactions.TransactionID")
				db.AddSelectParameter("Transactions.SecEntityID", Value, clDatabase.SearchParameter.ParamTestEnum.Equal)
				db.AddSelectParameter("PayrollDetails.PayPeriodEndDate", 0, clDatabase.SearchParameter.ParamTestEnum.NoTest, clDatabase.SearchParameter.OrderCriteriaEnum.Descending)
				db.DBSelectQuery(ClearRecords, _ds, da, 1)

		End Select

	End Function

	''' <summary>
	''' Adds the date criteria to the shared Database object before DBFind adds its own, so both
	''' sets must still be pending when the query runs. For example, StartDate 1/1 and EndDate 1/31
	''' keep only pay periods that start on or after 1/1 and end on or before 1/31.
	''' </summary>
	Public Sub DBFindByPayrollDates(ClearRecords As Boolean, Type As DBFindEnum, value As Object, StartDate As DateTime, EndDate As DateTime)
		Dim db As clDatabase.Database
		Dim da As IDbDataAdapter
		db = Globals.GlobalSettings.Database
		da = Globals.GlobalSettings.Database.TableAdapters.PayrollDetails.DataAdapter

		db.AddSelectParameter("PayPeriodStartDate", StartDate, clDatabase.SearchParameter.ParamTestEnum.GreaterThanOrEqual)
		db.AddSelectParameter("PayPeriodEndDate", EndDate, clDatabase.SearchParameter.ParamTestEnum.LessThanOrEqual)

		DBFind(ClearRecords, Type, value)

	End Sub

	Enum DBFindListEnum
		ByTransactionID = 1
	End Enum

	''' <summary>
	''' Loads details for the given transactions by building passthrough clauses of the form
	''' "TransactionID IN (...)", each holding up to 2000 IDs. An empty TransactionList leaves the
	''' list cleared with nothing loaded.
	''' </summary>
	Public Sub DBFind(Transactions As TransactionList, Type As DBFindListEnum)
		Dim t As Transaction

		Dim db As clDatabase.Database
		Dim da As IDbDataAdapter
		db = Globals.GlobalSettings.Database
		da = Globals.GlobalSettings.Database.TableAdapters.PayrollDetails.DataAdapter

		Clear()
		_iCurrentRow = 0

		' Drops any criteria left on the shared Database object, so only the IN clauses built here
		' apply.
		db.ResetSelectCriteria()

		If Transactions.Count > 0 Then

			Dim i As Integer
			Dim FieldName As String
			Dim s As System.Text.StringBuilder

			Select Case Type
				Case PayrollDetailList.DBFindListEnum.ByTransactionID
					FieldName = "TransactionID"
			End Select

			s = New System.Text.StringBuilder
			s.Append(FieldName)
			s.Append(" IN (")

			For Each t In Transactions
				s.Append(t.TransactionID)
				s.Append(", ")

				i = i + 1
				' Every 2000th ID closes the batch: the trailing ", " is cut, ")" is appended, and
				' the query runs. Only the first batch, where i = 2000, clears the records, so
				' later batches add to _ds.
				If i Mod 2000 = 0 Then
					s.Remove(s.Length - 2, 2)
					s.Append(")")
					db.AddSelectParameter(s.ToString(), 0, clDatabase.SearchParameter.ParamTestEnum.Passthrough)
					db.DBSelectQuery((i = 2000), _ds, da)

					db.ResetSelectCriteria()
					s = New System.Text.StringBuilder
					s.Append(FieldName)
					s.Append(" IN (")
				End If
			Next

			' Runs the leftover partial batch and clears only if it is the sole batch. For
			' example, 4500 IDs run as 2000 (clear), 2000, then 500 with i = 4500 (no clear). A
			' count of exactly 4000 runs nothing here.
			If i Mod 2000 <> 0 Then
				s.Remove(s.Length - 2, 2)
				s.Append(")")
				db.AddSelectParameter(s.ToString(), 0, clDatabase.SearchParameter.ParamTestEnum.Passthrough)
				db.DBSelectQuery((i < 2000), _ds, da)
			End If
		End If
	End Sub

#End Region 'Creation - Deletion

#Region "Public Properties"

	Public Enum FindEnum
		ByID = 1
		ByTransactionID
	End Enum

	''' <summary>
	''' Searches only the rows already in _table, using DataTable.Select with Value's text inserted
	''' into the filter. GetUpperBound(0) is the match count minus one, so 0 matches give -1 and
	''' return Nothing, and 2 or more matches throw.
	''' </summary>
	Public Function Find(Type As FindEnum, Value As Object) As PayrollDetail
		Dim rows() As clDatabase.dsPayrollDetails.PayrollDetailsRow
		Select Case Type
			Case PayrollDetailList.FindEnum.ByID
				rows = _table.Select("PayrollDetailID = " & Value.ToString())

			Case PayrollDetailList.FindEnum.ByTransactionID
				rows = _table.Select("TransactionID = " & Value.ToString())

		End Select

		If rows.GetUpperBound(0) > 0 Then
			Throw New Exception("Multiple transaction details found with the same identifier.")
		ElseIf rows.GetUpperBound(0) < 0 Then
			Return Nothing
		Else
			Find = New PayrollDetail(rows(0))
		End If
	End Function

	Public Function BuildTransactionIDList() As String
		' Starting with -1 keeps the list well formed when empty, giving "(-1)". With two details
		' it gives something like "(-1,12,15)", and duplicate IDs are kept.
		Dim s As String = "(-1"
		Dim t As PayrollDetail

		For Each t In Me
			s = s & "," & t.TransactionID
		Next
		s = s & ")"
		Return s
	End Function

	Protected Overrides ReadOnly Property ChildItem(index As Integer) As Object
		Get
			Return Me.Item(index)
		End Get
	End Property

	''' <summary>
	''' Returns a new wrapper around the stored row on every call. While a filter is active, index
	''' counts positions in FilteredRows instead of in _table.
	''' </summary>
	Default Public Overloads Property Item(index As Integer) As PayrollDetail
		Get
			If Not _bFilterActive Then
				Dim r As clDatabase.dsPayrollDetails.PayrollDetailsRow
				r = _table(index)

				Return New PayrollDetail(r)
			Else
				Dim r As clDatabase.dsPayrollDetails.PayrollDetailsRow
				r = FilteredRows(index)

				Item = New PayrollDetail(r)
				FilteredRows(index) = r
			End If
		End Get
		Set(value As PayrollDetail)
			Throw New Exception("Item Set NOT IMPLEMENTED")
		End Set
	End Property

#End Region 'Public Properties

#Region "Public Methods"

	Overrides Sub Add(value As PayrollDetail)
		If value.GetType Is GetType(PayrollDetail) Then
			' A row created from this table is added directly. A row from another table is copied
			' with ImportRow, so later changes made through the passed object do not reach the
			' list's copy.
			If value.DataRow.Table Is _table Then
				_table.AddPayrollDetailsRow(value.DataRow)
			Else
				_table.ImportRow(value.DataRow)
			End If
		Else
			Throw New Exception("Bad data type")
		End If
	End Sub

	Overrides Sub Remove(value As Object)
		Remove(CType(value, PayrollDetail))
	End Sub

	''' <summary>
	''' Matches on PayrollDetailID and takes the first match out of the collection with Rows.Remove,
	''' rather than marking it Deleted. The loop returns at once, so the collection is not
	''' enumerated after it changes.
	''' </summary>
	Overrides Function Remove(value As PayrollDetail) As Boolean
		If _bFilterActive Then
			Throw New Exception("Remove attempted with filter active")
		End If

		Dim r As clDatabase.dsPayrollDetails.PayrollDetailsRow
		For Each r In _table.Rows
			If r.PayrollDetailID = value.PayrollDetailID Then
				_table.Rows.Remove(r)
				Return True
			End If
		Next
		Return False
	End Function

#End Region 'Public Methods

	Public Overloads Overrides Function GetEnumerator() As System.Collections.Generic.IEnumerator(Of PayrollDetail)
		Return New PayrollDetailEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort)
	End Function

	''' <summary>
	''' The locked enumerator works from a snapshot, so it ignores rows added or removed while
	''' iterating. GetEnumerator reads the parent list live.
	''' </summary>
	Public Overrides Function GetLockedEnumerator() As System.Collections.Generic.IEnumerator(Of PayrollDetail)
		Return New PayrollDetailEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, True)
	End Function

#Region "PayrollDetailEnumerator class"

	''' <summary>
	''' Enumerates the parent's rows by position, either from a snapshot taken at construction
	''' (locked) or from the parent's current table or filtered rows at each step.
	''' </summary>
	Public Class PayrollDetailEnumerator
		Implements System.Collections.Generic.IEnumerator(Of PayrollDetail)

		''' <summary>
		''' Starts at -1 so the first MoveNext lands on row 0.
		''' </summary>
		Private _iCurrentRow As Integer = -1
		Private _ParentList As PayrollDetailList
		Private _rows As List(Of DataRow)
		Private _IsLocked As Boolean

		Public Sub Dispose() Implements System.Collections.Generic.IEnumerator(Of PayrollDetail).Dispose
		End Sub

		Public Sub New(table As clDatabase.dsPayrollDetails.PayrollDetailsDataTable, ParentList As PayrollDetailList, filter As String, sort As String, Optional IsLocked As Boolean = False)
			If IsLocked Then
				' The snapshot uses the list's current filter and sort. CurrentRows leaves out
				' rows marked Deleted.
				_rows = New List(Of DataRow)(table.Select(filter, sort, DataViewRowState.CurrentRows))
				_IsLocked = IsLocked
			End If
			_ParentList = ParentList
		End Sub

		Private ReadOnly Property Ienumerator_Current() As Object Implements System.Collections.IEnumerator.Current
			Get
				Return Me.Current
			End Get
		End Property

		Public ReadOnly Property Current() As PayrollDetail Implements System.Collections.Generic.IEnumerator(Of PayrollDetail).Current
			Get
				Dim r As clDatabase.dsPayrollDetails.PayrollDetailsRow
				Dim p As PayrollDetail

				If _IsLocked Then
					r = _rows(_iCurrentRow)
					p = New PayrollDetail(r)
					_rows(_iCurrentRow) = r
					Return p
				Else
					If _ParentList.IsFilterActive Then
						r = _ParentList.FilteredRows(_iCurrentRow)
						p = New PayrollDetail(r)
						_ParentList.FilteredRows(_iCurrentRow) = r
						Return p
					Else
						r = _ParentList._table(Me._iCurrentRow)
						Return New PayrollDetail(r)
					End If
				End If
			End Get
		End Property

		Public Function MoveNext() As Boolean Implements System.Collections.IEnumerator.MoveNext
			_iCurrentRow += 1
			If (_IsLocked) Then
				If _iCurrentRow > (_rows.Count - 1) Then
					Return False
				Else
					Return True
				End If
			Else
				' The bound is read from the parent's Count on every step, so changes made during
				' iteration change how many rows are visited.
				If _iCurrentRow > (_ParentList.Count - 1) Then
					Return False
				Else
					Return True
				End If
			End If
		End Function

		Public Sub Reset() Implements System.Collections.IEnumerator.Reset
			_iCurrentRow = -1
		End Sub

	End Class 'class PayrollDetailEnumerator

#End Region 'PayrollDetailEnumerator

End Class 'class PayrollDetailList
