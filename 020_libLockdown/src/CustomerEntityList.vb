' Keeps customer entity rows in a typed dataset table and hands them out as CustomerEntity
' objects. The DBFind overloads and DBCount build their conditions on the shared
' Globals.GlobalSettings.Database: they queue select and join parameters first, then make the
' query call, which fills the table through the CustomerEntities data adapter. Find searches only
' the rows already loaded. Every read through Item, Current or Find wraps a row in a new
' CustomerEntity, while Add and Remove change the table directly. The ID list builders return
' parenthesized strings that ByTransactionIDList accepts.
Imports clDatabase

Public Class CustomerEntityList
	Inherits TableCollectionBase(Of CustomerEntity)
	Protected _ds As clDatabase.dsCustomerEntities
	Protected _table As clDatabase.dsCustomerEntities.CustomerEntitiesDataTable

	Public Sub New()
		Me._ds = New clDatabase.dsCustomerEntities
		Me._table = Me._ds.CustomerEntities
		Dim col As System.Data.DataColumn
		' Only the first auto-increment column found is changed to seed -1 and step -1. Rows
		' created locally then get IDs -1, -2 and so on, which stay apart from the IDs the All
		' query loads, since those are greater than zero.
		For Each col In Me._ds.Tables(0).Columns
			If col.AutoIncrement Then
				col.AutoIncrementSeed = -1
				col.AutoIncrementStep = -1
				Exit For
			End If
		Next
		' The base class works through these references, so they must be set before any base
		' member is used.
		Me._Baseds = Me._ds
		Me.Basetable = Me._table

	End Sub

	''' <summary>
	''' The entity is created against the dataset but stays outside the table until it is passed to
	''' Add.
	''' </summary>
	Public Function NewCustomerEntity() As CustomerEntity
		Return New CustomerEntity(Me._ds)
	End Function


	Enum DBCountEnum
		ByTransactionID = 1
	End Enum

	Enum DBFindEnum
		All = 0
		ByTransactionID = 1
		ByID = 2
		Picked = 3
		ByTransactionIDList = 4
		VerifiedOnDateForCustomer = 5
		AllOrdersStartedOver = 6
		OrdersStartedOverByTransactionID = 7
		ByPostingIDNoIndigent = 8
    End Enum

	Public Function DBFind(ByVal ClearRecords As Boolean, ByVal Type As DBFindEnum, ByVal Value As Object) As Object
		Return Me.DBFind(ClearRecords, Type, Value, Nothing)
	End Function

    Public Function DBFind(ByVal ClearRecords As Boolean, ByVal Type As DBFindEnum, ByVal Value As Object, ByVal Value2 As Object) As Object
        Dim db As clDatabase.Database = Globals.GlobalSettings.Database
        Dim da As System.Data.IDbDataAdapter = Globals.GlobalSettings.Database.TableAdapters.CustomerEntities.DataAdapter

		If ClearRecords Then Me.Clear()
		Me._iCurrentRow = 0

		Select Case Type
			Case DBFindEnum.All
				' Loads every row whose CustomerEntityID is greater than zero.
				db.DBSelectQuery(ClearRecords, Me._ds, da, "CustomerEntityID", "0", clDatabase.SearchParameter.ParamTestEnum.GreaterThan)

			Case DBFindEnum.ByTransactionID
				' Val turns a non-numeric Value into 0, so the subquery becomes TransactionID = 0.
				' Passthrough puts the text into the WHERE clause as written.
				db.DBSelectQuery(ClearRecords, Me._ds, da, "CustomerEntityID IN (SELECT CustomerEntityID from InventoryDetails where TransactionID = " & Val(Value) & ")", 0, clDatabase.SearchParameter.ParamTestEnum.Passthrough)

			Case DBFindEnum.ByTransactionIDList
				' Value is inserted as is and must already be a parenthesized list such as
				' "(5,7)", which is the form BuildTransactionIDList returns.
				db.DBSelectQuery(ClearRecords, Me._ds, da, "CustomerEntityID IN (SELECT CustomerEntityID FROM InventoryDetails where TransactionID IN " & Value & ")", 0, clDatabase.SearchParameter.ParamTestEnum.Passthrough)

			Case DBFindEnum.ByID
				db.DBSelectQuery(ClearRecords, Me._ds, da, "CustomerEntityID", Value, clDatabase.SearchParameter.ParamTestEnum.Equal)

			Case DBFindEnum.Picked
				db.DBSelectQuery(ClearRecords, Me._ds, da, "DatePicked", "1/1/1900", clDatabase.SearchParameter.ParamTestEnum.NotEqual)

			Case DBFindEnum.VerifiedOnDateForCustomer
				' These parameters pile up on the shared Database object and are used by the
				' DBSelectQuery call below. DateVerified is bounded from midnight of the given day
				' up to the value MaxDayDate returns for it, and Value2 is the CustomerSiteID.
				db.AddSelectParameter("IsVerified", True, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 0)
				db.AddSelectParameter("DateVerified", CDate(Value).Date, clDatabase.SearchParameter.ParamTestEnum.GreaterThanOrEqual, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 0)
				db.AddSelectParameter("DateVerified", MaxDayDate(CDate(Value)), clDatabase.SearchParameter.ParamTestEnum.LessThanOrEqual, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 0)
				db.AddSelectParameter("CustomerSiteID", Value2, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 0)
				db.DBSelectQuery(ClearRecords, Me._ds, da)

			Case DBFindEnum.AllOrdersStartedOver
				' StartOverUserID is only tested for NotNull, and the results are ordered by it in
				' descending order.
				db.AddSelectParameter("StartOverUserID", "''", clDatabase.SearchParameter.ParamTestEnum.NotNull, clDatabase.SearchParameter.OrderCriteriaEnum.Descending, False, 0)
				db.DBSelectQuery(ClearRecords, Me._ds, da)

			Case DBFindEnum.OrdersStartedOverByTransactionID
				db.AddSelectParameter("StartOverUserID", "", clDatabase.SearchParameter.ParamTestEnum.NotNull, clDatabase.SearchParameter.OrderCriteriaEnum.Descending, False, 0)
				db.AddSelectParameter("CustomerEntityID IN (SELECT CustomerEntityID from InventoryDetails Where TransactionID = " & Val(Value) & ")", 0, clDatabase.SearchParameter.ParamTestEnum.Passthrough, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 0)
				db.AddSelectParameter("TransactionID", 0, clDatabase.SearchParameter.ParamTestEnum.GreaterThan, clDatabase.SearchParameter.OrderCriteriaEnum.Descending, False, 0)
				db.DBSelectQuery(ClearRecords, Me._ds, da)

			Case DBFindEnum.ByPostingIDNoIndigent
				db.AddSelectParameter("CustomerEntities.PostingID", Value, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 0)
				db.AddSelectParameter("CustomerEntities.TransactionID", 0, clDatabase.SearchParameter.ParamTestEnum.GreaterThan, clDatabase.SearchParameter.OrderCriteriaEnum.Descending, False, 0)
				' The join to TransactionDetails on TransactionID is what lets the IsIndigent =
				' False condition filter the customer entities.
				db.AddJoinParameter("CustomerEntities.TransactionID", "TransactionDetails.TransactionID")
				db.AddSelectParameter("TransactionDetails.IsIndigent", False, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 0)
				db.DBSelectQuery(ClearRecords, Me._ds, da)

		End Select


	End Function

    ''' <summary>
    ''' This overload does not call Clear itself; ClearRecords is only passed on to DBSelectQuery.
    ''' Only Picked is handled, with DateStart and DateEnd both included in the range, and any other
    ''' Type runs no query.
    ''' </summary>
    Public Function DBFind(ByVal ClearRecords As Boolean, ByVal Type As DBFindEnum, ByVal Value As Object, ByVal DateStart As Date, ByVal DateEnd As Date) As Object

        Dim db As clDatabase.Database = Globals.GlobalSettings.Database
        Dim da As System.Data.IDbDataAdapter = Globals.GlobalSettings.Database.TableAdapters.CustomerEntities.DataAdapter

        Me._iCurrentRow = 0

        Select Case Type
            Case DBFindEnum.Picked
                db.AddSelectParameter("DatePicked", DateStart, clDatabase.SearchParameter.ParamTestEnum.GreaterThanOrEqual, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 0)
                db.AddSelectParameter("DatePicked", DateEnd, clDatabase.SearchParameter.ParamTestEnum.LessThanOrEqual, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 0)
                db.DBSelectQuery(ClearRecords, Me._ds, da)

            Case Else

        End Select


    End Function

    ''' <summary>
    ''' Shared, so no list instance is needed. Only ByTransactionID runs a count; for any other Type
    ''' the function ends without a Return and gives 0.
    ''' </summary>
    Public Shared Function DBCount(ByVal Type As DBCountEnum, ByVal Value1 As Object) As Integer

        Dim db As clDatabase.Database = Globals.GlobalSettings.Database
        Dim da As System.Data.IDbDataAdapter = Globals.GlobalSettings.Database.TableAdapters.CustomerEntities.DataAdapter

        Select Case Type
            Case DBCountEnum.ByTransactionID
                db.AddSelectParameter("TransactionID", Value1, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 0)
                Return db.DBCountQuery(da, "TransactionID")

            Case Else

        End Select


    End Function

    Enum FindEnum
		ByID = 1
		BySSNString = 2
	End Enum

	''' <summary>
	''' Uses DataTable.Select on rows already in memory, with no database access. ByID puts Value
	''' into the filter without quotes, and BySSNString puts it inside single quotes.
	''' </summary>
	Public Function Find(ByVal Type As FindEnum, ByVal Value As Object) As CustomerEntity
		Dim rows As dsCustomerEntities.CustomerEntitiesRow()

		Select Case Type
			Case FindEnum.ByID
				rows = Me._table.Select("CustomerEntityID = " & Value.ToString)

			Case FindEnum.BySSNString
				rows = Me._table.Select("SSNString = '" & Value.ToString & "'")

		End Select

		' The upper bound is the row count minus one. With 3 matches it is 2, so the method
		' throws; with no match it is -1, so it returns Nothing; with exactly one match it is 0,
		' so that row is wrapped.
		If rows.GetUpperBound(0) > 0 Then
			Throw New Exception("Multiple customer entities found with the same identifier.")
		ElseIf rows.GetUpperBound(0) < 0 Then
			Return Nothing
		Else
			Return New CustomerEntity(rows(0))
		End If
	End Function

    ''' <summary>
    ''' Collects distinct TransactionIDs in enumeration order, so the current filter applies. For
    ''' example, IDs 5, 5 and 7 give "(5,7)". An empty list becomes "(-1)", so the IN clause always
    ''' has a value.
    ''' </summary>
    Public Function BuildTransactionIDList() As String
        Dim L As New List(Of String)
        For Each CE In Me
            If Not L.Contains(CE.TransactionID) Then L.Add(CE.TransactionID)
        Next
        If L.Count = 0 Then L.Add("-1")

        Return "(" & String.Join(",", L) & ")"
    End Function

    ''' <summary>
    ''' Works the same way as BuildTransactionIDList, but collects CustomerEntityID values.
    ''' </summary>
    Public Function BuildCustomerEntityIDList() As String
        Dim L As New List(Of String)
        For Each CE In Me
            If Not L.Contains(CE.CustomerEntityID) Then L.Add(CE.CustomerEntityID)
        Next
        If L.Count = 0 Then L.Add("-1")

        Return "(" & String.Join(",", L) & ")"
    End Function

#Region " TypedCollectionBase Overrides "

    Protected Overrides ReadOnly Property ChildItem(ByVal index As Integer) As Object
        Get
            Return Me.Item(index)
        End Get
    End Property

    ''' <summary>
    ''' Each read returns a new wrapper around the row. When a filter is active, index counts
    ''' positions in FilteredRows rather than in the full table.
    ''' </summary>
    Public Property Item(ByVal index As Integer) As CustomerEntity
        Get
            If Not Me._bFilterActive Then
                Return New CustomerEntity(Me._table.Item(index))
            Else
                Return New CustomerEntity(Me.FilteredRows.Item(index))
            End If
        End Get
        Set(ByVal Value As CustomerEntity)
            Throw New Exception("Item Set NOT IMPLEMENTED")
        End Set
    End Property

    Public Overloads Overrides Sub Add(ByVal value As CustomerEntity)
        ' Requires the exact CustomerEntity type, so instances of derived types are rejected.
        If value.GetType Is GetType(CustomerEntity) Then
            Me._table.AddCustomerEntitiesRow(value.DataRow)
        Else
            Throw New Exception("Bad data type")
        End If
    End Sub

    Public Overrides Sub Remove(ByVal value As Object)
        ' Casts and ignores the Boolean result; a value that is not a CustomerEntity fails on the
        ' cast.
        Me.Remove(CType(value, CustomerEntity))
    End Sub

    Public Overrides Function Remove(ByVal value As CustomerEntity) As Boolean
        ' Refused while a filter is active.
        If (Me._bFilterActive) Then
            Throw New Exception("Remove attempted with filter active")
        Else
            Dim row As dsCustomerEntities.CustomerEntitiesRow
            ' Linear search by CustomerEntityID. Exit For stops the loop right after Rows.Remove
            ' changes the collection being looped over. Rows.Remove takes the row out of the table
            ' instead of marking it Deleted, so an adapter update will not see it. If no row
            ' matches, the result stays False.
            For Each row In Me._table.Rows
                If row.CustomerEntityID = value.CustomerEntityID Then
                    Me._table.Rows.Remove(row)
                    Remove = True
                    Exit For
                End If
            Next
        End If
 
    End Function

    Public Overrides Function GetEnumerator() As System.Collections.Generic.IEnumerator(Of CustomerEntity)
        Return New CustomerEntitiesEnumerator(Me._table, Me, Me._sCurrentFilter, Me._sCurrentSort, False)
    End Function


    ''' <summary>
    ''' Differs from GetEnumerator only by passing True, which snapshots the rows matching the
    ''' current filter and sort when the enumerator is created.
    ''' </summary>
    Public Overrides Function GetLockedEnumerator() As System.Collections.Generic.IEnumerator(Of CustomerEntity)
        Return New CustomerEntitiesEnumerator(Me._table, Me, Me._sCurrentFilter, Me._sCurrentSort, True)
    End Function

	''' <summary>
	''' The unlocked mode reads the parent's live table or FilteredRows at every step, so rows added
	''' or removed during a loop shift the positions it visits.
	''' </summary>
	Class CustomerEntitiesEnumerator
		Implements System.Collections.Generic.IEnumerator(Of CustomerEntity)
		Dim _iCurrentRow As Integer
		Dim _ParentList As CustomerEntityList
		Dim _rows As Generic.List(Of DataRow)
		Dim _IsLocked As Boolean


		Sub New(ByVal table As dsCustomerEntities.CustomerEntitiesDataTable, ByVal ParentList As CustomerEntityList, ByVal filter As String, ByVal sort As String, ByVal IsLocked As Boolean)
			' Starting at -1 means the first MoveNext moves to row 0.
			Me._iCurrentRow = -1
			If IsLocked Then
				' In locked mode the filter and sort are used only here. The unlocked mode ignores
				' the sort and follows the parent's filter state at each step instead.
				Me._rows = New Generic.List(Of DataRow)(table.Select(filter, sort, DataViewRowState.CurrentRows))
				Me._IsLocked = IsLocked
			End If
			Me._ParentList = ParentList
		End Sub

		Public Overloads Sub Dispose() Implements System.Collections.Generic.IEnumerator(Of CustomerEntity).Dispose

		End Sub

		Private ReadOnly Property IEnumerator_Current() As Object Implements System.Collections.IEnumerator.Current
			Get
				Return Me.Current
			End Get
		End Property

		Public ReadOnly Property Current() As CustomerEntity Implements System.Collections.Generic.IEnumerator(Of CustomerEntity).Current
			Get
				If Me._IsLocked Then
					Return New CustomerEntity(Me._rows.Item(Me._iCurrentRow))
				Else
					If Me._ParentList.IsFilterActive Then
						Return New CustomerEntity(Me._ParentList.FilteredRows.Item(Me._iCurrentRow))
					Else
						Return New CustomerEntity(Me._ParentList._table(Me._iCurrentRow))
					End If
				End If
			End Get
		End Property

		Public Function MoveNext() As Boolean Implements System.Collections.IEnumerator.MoveNext
			Me._iCurrentRow += 1
			If Me._IsLocked Then
				If Me._iCurrentRow > (Me._rows.Count - 1) Then Return False
			Else
				' In unlocked mode the end is checked against the parent's Count at every call, so
				' the loop reflects changes to the list while it runs.
				If Me._iCurrentRow > (Me._ParentList.Count - 1) Then Return False
			End If
			Return True
		End Function

		Public Sub Reset() Implements System.Collections.IEnumerator.Reset
			Me._iCurrentRow = -1
		End Sub
	End Class

#End Region

End Class
