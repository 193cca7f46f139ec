' Two list classes wrap typed DataSet tables of financial interface records and their detail
' records. They load rows through the shared global Database object and hand each row out as a new
' wrapper object. A DBFind call queues search parameters on that Database object and then runs
' DBSelectQuery into the list's own dataset, clearing earlier rows first when asked. The
' date-range overloads queue their date limits and then delegate to the simpler overload, so all
' parameters end up in one query. Find, Item and the enumerators read only the in-memory table,
' using the filter and sort state kept by the inherited TableCollectionBase.
Imports clDatabase

''' <summary>
''' Collection of detail rows held in its own dsFinancialInterfaceDetails dataset; each list
''' instance owns a separate dataset, so rows loaded into one list are never visible through
''' another.
''' </summary>
Public Class FinancialInterfaceDetailList
    Inherits TableCollectionBase(Of FinancialInterfaceDetail)


#Region " Class Data "
    ''' <summary>
    ''' The typed dataset and its single table; both are also handed to the base class in the
    ''' constructor, so base members such as Clear and Count work on the same table.
    ''' </summary>
    Protected _ds As dsFinancialInterfaceDetails
    Protected _table As dsFinancialInterfaceDetails.FinancialInterfaceDetailsDataTable
#End Region

#Region " Class Creation & Destruction "

    Public Sub New()
        _ds = New dsFinancialInterfaceDetails
        _table = _ds.FinancialInterfaceDetails
        ' This will set the identity counter to 1 less than what
        ' is currently in the database.  With this, we will end up
        ' with negative identity values until the table is posted and
        ' refilled.  Identity values need to be reset server side.

        For Each col As DataColumn In _ds.Tables(0).Columns
            ' Only the first auto-increment column found is changed; with seed -1 and step -1,
            ' rows added before a post get identities -1, -2, -3 and so on, which cannot clash
            ' with the positive values already loaded.
            If col.AutoIncrement Then
                col.AutoIncrementSeed = -1
                col.AutoIncrementStep = -1
                Exit For
            End If
        Next
        ' Registering the dataset and table with the base class must happen after the identity
        ' settings, so the base works on the already configured table.
        _Baseds = _ds
        Basetable = _table
    End Sub

#End Region

    Public Enum DBFindEnum As Integer
        ByFinancialInterfaceID
        AllFinancialInterfaceDetailsBeforeThisDate
    End Enum

    Public Enum DBFindListEnum As Integer
        ByTransactionID = 1
        ByDisburseTransactionID
    End Enum

    Public Enum FindEnum As Integer
        ByID = 1
        ByTransactionID
    End Enum

#Region " Add New Row "
    Public Function Newfinancialinterfacedetail() As FinancialInterfaceDetail
        Return New FinancialInterfaceDetail(_ds)
    End Function

#Region " Find "
    ''' <summary>
    ''' Loads rows for one search type into the dataset; parameters already queued on the shared
    ''' Database object, such as the date limits from the five-argument overload, are included in
    ''' the same query.
    ''' </summary>
    Public Function DBFind(ClearRecords As Boolean, Type As DBFindEnum, Value As Object) As Object

        ' Build Search Parameters based on Type and value and run the query.
        Dim db As Database = Globals.GlobalSettings.Database
        Dim da As IDbDataAdapter = Globals.GlobalSettings.Database.TableAdapters.FinancialInterfaceDetails.DataAdapter

        ' With ClearRecords False, newly loaded rows are added alongside those already in the
        ' table.
        If ClearRecords Then
            Clear()
        End If

        ' Resets the inherited row cursor so a fresh load starts reading from the first row.
        _iCurrentRow = 0

        ' A Type value without a case here adds no parameter and runs no query, leaving the table
        ' as it was after the optional clear.
        Select Case Type
            Case DBFindEnum.ByFinancialInterfaceID
                db.AddSelectParameter("FinancialInterfaceID", Value)
                db.DBSelectQuery(ClearRecords, _ds, da)
            ' Selects every detail whose AttemptDate is strictly earlier than Value.
            Case DBFindEnum.AllFinancialInterfaceDetailsBeforeThisDate
                db.AddSelectParameter("AttemptDate", Value, SearchParameter.ParamTestEnum.LessThan)
                db.DBSelectQuery(ClearRecords, _ds, da)
        End Select

    End Function

#End Region

    ''' <summary>
    ''' Restricts a DBFind to AttemptDate between StartDate and EndDate inclusive, with rows ordered
    ''' by AttemptDate ascending.
    ''' </summary>
    Public Function DBFind(ClearRecords As Boolean, Type As DBFindEnum, Value As Object, StartDate As Date, EndDate As Date) As Object

        ' Build Search Parameters based on Type and value and run the query.
        Dim db As Database = Globals.GlobalSettings.Database
        Dim da As IDbDataAdapter = Globals.GlobalSettings.Database.TableAdapters.FinancialInterfaceDetails.DataAdapter

        If ClearRecords Then
            Clear()
        End If

        _iCurrentRow = 0

        ' The two date parameters are queued first; the call below adds the type parameter and
        ' then runs the single query, so the order of these steps decides what the query contains.
        db.AddSelectParameter("AttemptDate", StartDate, SearchParameter.ParamTestEnum.GreaterThanOrEqual, SearchParameter.OrderCriteriaEnum.Ascending)
        db.AddSelectParameter("AttemptDate", EndDate, SearchParameter.ParamTestEnum.LessThanOrEqual)
        ' The inner call repeats the clear and cursor reset, which is harmless because nothing has
        ' been loaded yet.
        DBFind(ClearRecords, Type, Value)
    End Function

    ''' <summary>
    ''' Searches only rows already loaded in memory and returns a new wrapper for the single match,
    ''' or Nothing when there is none.
    ''' </summary>
    Public Function Find(Type As FindEnum, Value As Object) As FinancialInterfaceDetail
        Dim fl As dsFinancialInterfaceDetails.FinancialInterfaceDetailsRow()

        Dim e As FindEnum = Type
        Select Case e

            Case FindEnum.ByID
                fl = _table.Select("financialinterfacedetailID = " & Value.ToString)
            Case FindEnum.ByTransactionID
        End Select

        ' GetUpperBound(0) is the count minus one: for two matches it is 1 and the method throws,
        ' for one match it is 0 and a wrapper is returned, and for no match it is -1 and Nothing
        ' is returned.
        If fl.GetUpperBound(0) > 0 Then
            Throw New Exception("Multiple transaction details found with the same identifier.")
        ElseIf fl.GetUpperBound(0) < 0 Then
            Return Nothing
        Else
            Return New FinancialInterfaceDetail(fl( _
             0))
        End If
    End Function
#End Region

#Region " Table Commands "

#Region " Add item "
    ''' <summary>
    ''' Gives the base class untyped access to items through the typed Item property, so base code
    ''' sees the same filtered or unfiltered view.
    ''' </summary>
    Protected Overrides ReadOnly Property ChildItem(index As Integer) As Object
        Get
            Return Item(index)
        End Get
    End Property

    ''' <summary>
    ''' The index counts within the filtered rows while a filter is active, and within the whole
    ''' table otherwise; each read builds a new wrapper around the same DataRow.
    ''' </summary>
    Public Shadows Property Item(index As Integer) As FinancialInterfaceDetail
        Get
            If _bFilterActive = False Then
                Return New FinancialInterfaceDetail(_table(index))
            Else
                Return New FinancialInterfaceDetail(FilteredRows(index))
            End If

        End Get
        Set(Value As FinancialInterfaceDetail)
            Throw New Exception("Item Set NOT IMPLEMENTED")
        End Set
    End Property
    Public Overrides Sub Add(value As FinancialInterfaceDetail)
        ' The exact type is compared, so a value whose type derives from FinancialInterfaceDetail
        ' is rejected with an exception.
        If value.GetType Is GetType(FinancialInterfaceDetail) Then
            _table.AddFinancialInterfaceDetailsRow(value.DataRow)
        Else
            Throw New Exception("Bad data type")
        End If
    End Sub

#End Region

#Region " Remove item "
    Overloads Overrides Sub Remove(value As Object)
        Remove(CType(value, FinancialInterfaceDetail))
    End Sub

    ''' <summary>
    ''' Returns True when at least one row with the same FinancialInterfaceDetailID was removed,
    ''' otherwise the default False.
    ''' </summary>
    Overloads Overrides Function Remove(value As FinancialInterfaceDetail) As Boolean
        If _bFilterActive Then
            Throw New Exception("Remove attempted with filter active")
        End If

        ' The rows are copied to a list first, so removing rows from the table inside the loop
        ' does not disturb the iteration; every matching row is removed, not just the first.
        For Each row As dsFinancialInterfaceDetails.FinancialInterfaceDetailsRow In _table.Rows.Cast(Of dsFinancialInterfaceDetails.FinancialInterfaceDetailsRow)().ToList()

            If row.FinancialInterfaceDetailID = value.FinancialInterfaceDetailID Then
                ' Rows.Remove takes the row out of the table instead of marking it deleted, so a
                ' later adapter update sends no delete for it.
                _table.Rows.Remove(row)
                Remove = True
            End If

        Next
    End Function
#End Region

#End Region

#Region " IEnumerable "

#Region " Standard "
    ''' <summary>
    ''' The unlocked enumerator reads the live table or filtered rows on each step, so changes made
    ''' during iteration affect what comes next.
    ''' </summary>
    Public Overrides Function GetEnumerator() As IEnumerator(Of FinancialInterfaceDetail)
        Return New financialinterfacedetailEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, False)
    End Function

    ''' <summary>
    ''' The locked enumerator works on a snapshot of the rows matching the current filter and sort,
    ''' taken when it is created.
    ''' </summary>
    Public Overrides Function GetLockedEnumerator() As IEnumerator(Of FinancialInterfaceDetail)
        Return New financialinterfacedetailEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, True)
    End Function
#End Region

    Public Class financialinterfacedetailEnumerator
        Implements IEnumerator(Of FinancialInterfaceDetail)

        Private _iCurrentRow As Integer = -1
        Private _ParentList As FinancialInterfaceDetailList
        Private _rows As List(Of DataRow)
        Private _IsLocked As Boolean

        Public Sub Dispose() Implements IEnumerator(Of FinancialInterfaceDetail).Dispose
        End Sub
        ''' <summary>
        ''' Only a locked enumerator copies rows, selecting current rows with the list's filter and
        ''' sort at this moment; an unlocked one keeps just the parent reference.
        ''' </summary>
        Public Sub New(table As dsFinancialInterfaceDetails.FinancialInterfaceDetailsDataTable, ParentList As FinancialInterfaceDetailList, filter As String, sort As String,
                        ByVal IsLocked As Boolean)
            If IsLocked Then
                _rows = New List(Of DataRow)(table.Select(filter, sort, DataViewRowState.CurrentRows))
                _IsLocked = IsLocked
            End If

            _ParentList = ParentList
        End Sub

        ''' <summary>
        ''' Like Item, each access returns a new wrapper object built around the underlying DataRow.
        ''' </summary>
        Public ReadOnly Property Current As FinancialInterfaceDetail Implements System.Collections.Generic.IEnumerator(Of FinancialInterfaceDetail).Current
            Get
                If _IsLocked Then
                    Return New FinancialInterfaceDetail(_rows(_iCurrentRow))
                Else
                    If _ParentList.IsFilterActive Then
                        Return New FinancialInterfaceDetail(_ParentList.FilteredRows(_iCurrentRow))
                    Else
                        Return New FinancialInterfaceDetail(_ParentList._table(_iCurrentRow))
                    End If
                End If
            End Get
        End Property

        Private ReadOnly Property IEnumerator_Current As Object Implements System.Collections.IEnumerator.Current
            Get
                Return Me.Current()
            End Get
        End Property

        ''' <summary>
        ''' The cursor starts at -1, so the first call moves to row 0; with three rows, calls return
        ''' True, True, True and then False once the cursor reaches 3.
        ''' </summary>
        Public Function MoveNext() As Boolean Implements System.Collections.IEnumerator.MoveNext
            _iCurrentRow += 1

            If _IsLocked Then
                If _iCurrentRow > _rows.Count - 1 Then Return (False)
                Return True
            End If

            ' The bound is the parent's Count at each call, so rows added or removed during
            ' iteration change where the loop stops.
            If _iCurrentRow > _ParentList.Count - 1 Then Return (False)
            Return True
        End Function

        ''' <summary>
        ''' Sets the cursor back before the first row so the next MoveNext lands on row 0 again.
        ''' </summary>
        Public Sub Reset() Implements System.Collections.IEnumerator.Reset
            _iCurrentRow = -1
        End Sub

    End Class

#End Region

End Class


''' <summary>
''' Collection of financial interface rows held in its own dsFinancialInterfaces dataset, with
''' database searches by completion flag, transaction, facility, type, GUID and entity.
''' </summary>
Public Class FinancialInterfaceList
    Inherits TableCollectionBase(Of FinancialInterface)

#Region " Class Data "
    Protected _ds As dsFinancialInterfaces
    Protected _table As dsFinancialInterfaces.FinancialInterfacesDataTable
#End Region

#Region " Class Creation & Destruction "

    ''' <summary>
    ''' Same identity setup as the detail list: new rows get negative identities until the table is
    ''' posted and refilled.
    ''' </summary>
    Public Sub New()
        _ds = New dsFinancialInterfaces
        _table = _ds.FinancialInterfaces
        ' This will set the identity counter to 1 less than what
        ' is currently in the database.  With this, we will end up
        ' with negative identity values until the table is posted and
        ' refilled.  Identity values need to be reset server side.

        For Each col As DataColumn In _ds.Tables(0).Columns
            If col.AutoIncrement Then
                col.AutoIncrementSeed = -1
                col.AutoIncrementStep = -1
                Exit For
            End If
        Next
        _Baseds = _ds
        Basetable = _table
    End Sub

#End Region

    Public Enum DBFindEnum As Integer
        ByCompleteFlag
        ByTransactionID
        ByID
        IncompleteByFacilityID
        IncompleteByTransID
        IncompleteByType
        ByGUID
        ByGUIDInList
        ByTransactionIDAndType
        ByEntityID
        ByType
    End Enum

    Public Enum DBFindListEnum As Integer
        ByID
    End Enum


    Public Enum FindEnum As Integer
        ByID = 1
        ByTransactionID
    End Enum

#Region " Add New Row "
    Public Function NewFinancialInterface() As FinancialInterface
        Return New FinancialInterface(_ds)
    End Function

#Region " Find "
    ''' <summary>
    ''' Every path runs the query, so a Type value without a case loads rows filtered only by any
    ''' parameters already queued on the shared Database object.
    ''' </summary>
    Public Function DBFind(ClearRecords As Boolean, Type As DBFindEnum, Value As Object) As Object

        ' Build Search Parameters based on Type and value and run the query.
        Dim db As Database = Globals.GlobalSettings.Database
        Dim da As IDbDataAdapter = Globals.GlobalSettings.Database.TableAdapters.FinancialInterfaces.DataAdapter

        If ClearRecords Then
            Clear()
        End If

        _iCurrentRow = 0

        ' The Incomplete cases add IsComplete = False alongside their own column, narrowing each
        ' search to records not yet finished.
        Select Case Type
            Case DBFindEnum.ByCompleteFlag
                db.AddSelectParameter("IsComplete", Value)
            Case DBFindEnum.ByTransactionID
                db.AddSelectParameter("TransactionID", Value)
            Case DBFindEnum.ByID
                db.AddSelectParameter("FinancialInterfacesID", Value)
            Case DBFindEnum.IncompleteByFacilityID
                db.AddSelectParameter("IsComplete", False)
                db.AddSelectParameter("FacilityID", Value)
            Case DBFindEnum.IncompleteByTransID
                db.AddSelectParameter("IsComplete", False)
                db.AddSelectParameter("TransactionID", Value)
            Case DBFindEnum.IncompleteByType
                db.AddSelectParameter("IsComplete", False)
                db.AddSelectParameter("Type", Value)
            Case DBFindEnum.ByGUID
                db.AddSelectParameter("Guid", Value)
            Case DBFindEnum.ByGUIDInList
                ' InList matches any of several GUIDs given in Value rather than a single one.
                db.AddSelectParameter("Guid", Value, SearchParameter.ParamTestEnum.InList)
            Case DBFindEnum.ByEntityID
                db.AddSelectParameter("EntityID", Value)
            Case DBFindEnum.ByType
                db.AddSelectParameter("Type", Value)

        End Select
        db.DBSelectQuery(ClearRecords, _ds, da)

    End Function
#End Region

    ''' <summary>
    ''' Loads at most TopNumberOfRows incomplete records for a facility, created strictly before
    ''' StartDate and ordered newest first; other Type values run no query.
    ''' </summary>
    Public Function DBFindTop(ClearRecords As Boolean, Type As DBFindEnum, Value As Object, StartDate As Date, TopNumberOfRows As Integer) As Object

        ' Build Search Parameters based on Type and value and run the query.
        Dim db As Database = Globals.GlobalSettings.Database
        Dim da As IDbDataAdapter = Globals.GlobalSettings.Database.TableAdapters.FinancialInterfaces.DataAdapter

        If ClearRecords Then
            Clear()
        End If

        _iCurrentRow = 0

        Select Case Type
            Case DBFindEnum.IncompleteByFacilityID
                db.AddSelectParameter("IsComplete", False)
                db.AddSelectParameter("FacilityID", Value)
                db.AddSelectParameter("DateCreated", StartDate, SearchParameter.ParamTestEnum.LessThan, SearchParameter.OrderCriteriaEnum.Descending)
                db.DBSelectQuery(ClearRecords, _ds, da, TopNumberOfRows)

        End Select

    End Function

    ''' <summary>
    ''' Two-value search; only ByTransactionIDAndType adds parameters, matching both TransactionID
    ''' and Type.
    ''' </summary>
    Public Function DBFind(ClearRecords As Boolean, Type As DBFindEnum, Value1 As Object, Value2 As Object) As Object

        ' Build Search Parameters based on Type and value and run the query.
        Dim db As Database = Globals.GlobalSettings.Database
        Dim da As IDbDataAdapter = Globals.GlobalSettings.Database.TableAdapters.FinancialInterfaces.DataAdapter

        If ClearRecords Then
            Clear()
        End If

        _iCurrentRow = 0

        Select Case Type
            Case DBFindEnum.ByTransactionIDAndType
                db.AddSelectParameter("TransactionID", Value1)
                db.AddSelectParameter("Type", Value2)

        End Select

        db.DBSelectQuery(ClearRecords, _ds, da)

    End Function

    ''' <summary>
    ''' Adds an inclusive DateCreated range ordered newest first, then delegates to the
    ''' three-argument DBFind, which adds the type parameters and runs the single query.
    ''' </summary>
    Public Function DBFind(ClearRecords As Boolean, Type As DBFindEnum, Value As Object, StartDate As Date, EndDate As Date) As Object

        ' Build Search Parameters based on Type and value and run the query.
        Dim db As Database = Globals.GlobalSettings.Database
        Dim da As IDbDataAdapter = Globals.GlobalSettings.Database.TableAdapters.FinancialInterfaces.DataAdapter

        If ClearRecords Then
            Clear()
        End If

        _iCurrentRow = 0

        Select Case Type
            Case DBFindEnum.IncompleteByFacilityID
                db.AddSelectParameter("IsComplete", False)
                db.AddSelectParameter("FacilityID", Value)
                db.AddSelectParameter("DateCreated", StartDate, SearchParameter.ParamTestEnum.GreaterThanOrEqual, SearchParameter.OrderCriteriaEnum.Descending)
                db.AddSelectParameter("DateCreated", EndDate, SearchParameter.ParamTestEnum.LessThanOrEqual)
            Case Else
                db.AddSelectParameter("DateCreated", StartDate, SearchParameter.ParamTestEnum.GreaterThanOrEqual, SearchParameter.OrderCriteriaEnum.Descending)
                db.AddSelectParameter("DateCreated", EndDate, SearchParameter.ParamTestEnum.LessThanOrEqual)
        End Select

        DBFind(ClearRecords, Type, Value)

    End Function

    ''' <summary>
    ''' Builds a parenthesised, comma-separated list of TransactionID values from the rows visible
    ''' through the unlocked enumerator; for rows with IDs 5 and 8 the result is "(-1,5,8)".
    ''' </summary>
    Public Function BuildTransactionIDList() As String
        ' The leading -1 keeps the list from being empty, so an empty collection yields "(-1)".
        Dim l As String = "(-1"

        For Each finanint As FinancialInterface In Me
            l &= "," & finanint.TransactionID
        Next
        l &= ")"

        Return l
    End Function

    ''' <summary>
    ''' Searches only the in-memory table; Value is appended to the filter text with ToString, so it
    ''' must form a valid DataTable filter expression.
    ''' </summary>
    Public Function Find(Type As FindEnum, Value As Object) As FinancialInterface
        Dim fl As dsFinancialInterfaces.FinancialInterfacesRow()


        Select Case Type

            Case FindEnum.ByID
                fl = _table.Select("FinancialInterfaceID = " & Value.ToString)
            Case FindEnum.ByTransactionID
                fl = _table.Select("TransactionID = " & Value.ToString)
        End Select

        ' An upper bound above 0 means two or more rows matched, -1 means none, and 0 means
        ' exactly one.
        If fl.GetUpperBound(0) > 0 Then
            Throw New Exception("Multiple transaction details found with the same identifier.")
        ElseIf fl.GetUpperBound(0) < 0 Then
            Return Nothing
        Else
            Return New FinancialInterface(fl(0))
        End If
    End Function
#End Region

#Region " Table Commands "

#Region " Add item "
    Protected Overrides ReadOnly Property ChildItem(index As Integer) As Object
        Get
            Return Item(index)
        End Get
    End Property

    ''' <summary>
    ''' Each read returns a new wrapper; the index refers to the filtered rows while a filter is
    ''' active and to the whole table otherwise.
    ''' </summary>
    Public Shadows Property Item(index As Integer) As FinancialInterface
        Get
            If _bFilterActive = False Then
                Return New FinancialInterface(_table(index))
            Else
                Return New FinancialInterface(FilteredRows(index))
            End If

        End Get
        Set(Value As FinancialInterface)
            Throw New Exception("Item Set NOT IMPLEMENTED")
        End Set
    End Property
    Public Overrides Sub Add(value As FinancialInterface)
        ' Only the exact FinancialInterface type is accepted; derived types throw.
        If value.GetType Is GetType(FinancialInterface) Then
            _table.AddFinancialInterfacesRow(value.DataRow)
        Else
            Throw New Exception("Bad data type")
        End If
    End Sub

#End Region

#Region " Remove item "
    Overloads Overrides Sub Remove(value As Object)
        Remove(CType(value, FinancialInterface))
    End Sub

    ''' <summary>
    ''' Rows are matched by TransactionID here, so every row sharing that transaction is removed
    ''' together; returns True if any row was removed.
    ''' </summary>
    Overloads Overrides Function Remove(value As FinancialInterface) As Boolean
        If _bFilterActive Then
            Throw New Exception("Remove attempted with filter active")
        End If

        ' Iterates over a copied list so removals do not break the loop; refuses to run while a
        ' filter is active.
        For Each row As dsFinancialInterfaces.FinancialInterfacesRow In _table.Rows.Cast(Of dsFinancialInterfaces.FinancialInterfacesRow)().ToList()

            If row.TransactionID = value.TransactionID Then
                _table.Rows.Remove(row)
                Remove = True
            End If

        Next
    End Function
#End Region

#End Region

#Region " IEnumerable "

#Region " Standard "
    ''' <summary>
    ''' Returns the live enumerator; BuildTransactionIDList and any For Each over the list go
    ''' through it.
    ''' </summary>
    Public Overrides Function GetEnumerator() As IEnumerator(Of FinancialInterface)
        Return New FinancialInterfaceEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, False)
    End Function

    Public Overrides Function GetLockedEnumerator() As IEnumerator(Of FinancialInterface)
        Return New FinancialInterfaceEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, True)
    End Function
#End Region

    ''' <summary>
    ''' Enumerator shared by both modes: locked mode walks a snapshot list, unlocked mode reads the
    ''' parent's current view on each step.
    ''' </summary>
    Public Class FinancialInterfaceEnumerator
        Implements IEnumerator(Of FinancialInterface)

        Private _iCurrentRow As Integer = -1
        Private _ParentList As FinancialInterfaceList
        Private _rows As List(Of DataRow)
        Private _IsLocked As Boolean

        Public Sub Dispose() Implements IEnumerator(Of FinancialInterface).Dispose
        End Sub

        ''' <summary>
        ''' Only a locked enumerator takes a snapshot, using the filter and sort current at
        ''' creation; later changes to the parent's filter do not affect it.
        ''' </summary>
        Public Sub New(table As dsFinancialInterfaces.FinancialInterfacesDataTable, ParentList As FinancialInterfaceList, filter As String, sort As String, ByVal IsLocked As Boolean)
            If IsLocked Then
                _rows = New List(Of DataRow)(table.Select(filter, sort, DataViewRowState.CurrentRows))
                _IsLocked = IsLocked
            End If

            _ParentList = ParentList
        End Sub

        Public ReadOnly Property Current As FinancialInterface Implements System.Collections.Generic.IEnumerator(Of FinancialInterface).Current
            Get
                If _IsLocked Then
                    Return New FinancialInterface(_rows(_iCurrentRow))
                Else
                    If _ParentList.IsFilterActive Then
                        Return New FinancialInterface(_ParentList.FilteredRows(_iCurrentRow))
                    Else
                        Return New FinancialInterface(_ParentList._table(_iCurrentRow))
                    End If
                End If
            End Get
        End Property

        Private ReadOnly Property IEnumerator_Current As Object Implements System.Collections.IEnumerator.Current
            Get
                Return Me.Current()
            End Get
        End Property

        ''' <summary>
        ''' Advances before checking, so the cursor is valid only after a True result; unlocked mode
        ''' compares against the parent's Count at that moment.
        ''' </summary>
        Public Function MoveNext() As Boolean Implements System.Collections.IEnumerator.MoveNext
            _iCurrentRow += 1

            If _IsLocked Then
                If _iCurrentRow > _rows.Count - 1 Then Return (False)
                Return True
            End If

            If _iCurrentRow > _ParentList.Count - 1 Then Return (False)
            Return True
        End Function

        Public Sub Reset() Implements System.Collections.IEnumerator.Reset
            _iCurrentRow = -1
        End Sub

    End Class

#End Region

End Class
