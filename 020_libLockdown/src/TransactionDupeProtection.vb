' Tracks one duplicate-protection record per in-progress transaction, keyed by up to three entity
' IDs plus a transaction type and subtype, with a step status showing how far the transaction got.
' TransactionDupeProtection wraps a single typed dataset row: it can create a new defaulted row,
' or wrap an existing one, and its properties read and write that row directly. Validate and
' DBSave hand the row to the base class's save path through the shared table adapter.
' ValidForProtection decides whether a transaction qualifies for protection at all.
' TransactionDupeProtectionList owns its own dataset, fills it through DBFind, searches it in
' memory with FindByType and FindMulti, and enumerates it by wrapping each row in a fresh
' TransactionDupeProtection.
Option Explicit On

Imports clDatabase
Imports ICSharpCode.SharpZipLib.Zip
Imports libDebitCards

Public Class TransactionDupeProtection
  Inherits TableBase


#Region " Protected Variables "

  ''' <summary>
  ''' The row every property reads and writes. It is shared, not copied, so any other wrapper built
  ''' over the same row sees the same changes.
  ''' </summary>
  Protected _row As dsTransactionDupeProtections.TransactionDupeProtectionsRow

#End Region

#Region " Constructors "

  ''' <summary>
  ''' Builds a stand-alone record in its own new dataset. Use the dataset overload, or the list's
  ''' NewTransactionDupeProtection, when the row must live in a list's table.
  ''' </summary>
  Public Sub New()

    ' Each constructor runs its setup between NewPrep and NewPost, so base-class preparation
    ' always sees _Baserow assigned before NewPost runs.
    NewPrep()
    Dim ds As New dsTransactionDupeProtections
    NewData(ds)
    NewPost()

  End Sub

  ''' <summary>
  ''' Wraps an existing row as it is, with no defaults applied and no row added. This is how the
  ''' list's Find, Item and enumerator hand out records.
  ''' </summary>
  Public Sub New(ByRef row As dsTransactionDupeProtections.TransactionDupeProtectionsRow)

    NewPrep()
    _row = row
    ' The base class works through _Baserow, so it must point at the same row as _row.
    _Baserow = _row
    NewPost()

  End Sub

  Public Sub New(ByRef ds As dsTransactionDupeProtections)

    NewPrep()
    NewData(ds)
    NewPost()

  End Sub


  ''' <summary>
  ''' Creates a row in the given dataset's table, fills every non-key column with defaults, and adds
  ''' it to the table straight away. The new record is therefore already part of that table before
  ''' the caller sets any values.
  ''' </summary>
  Private Sub NewData(ByRef ds As dsTransactionDupeProtections)

    _row = ds.TransactionDupeProtections.NewTransactionDupeProtectionsRow
    _Baserow = _row

    '** Set the rows defaults
    _row.EntityID = 0
    _row.SecEntityID = 0
    _row.ThirdEntityID = 0
    ' The defaults of zero for EntityID, TransType and StepStatus all fail Validate. A caller must
    ' set all three before saving.
    _row.StepStatus = 0
    _row.LastUpdated = DateNow()
    _row.TransType = 0
    _row.TransSubType = 0

    ds.TransactionDupeProtections.AddTransactionDupeProtectionsRow(_row)

  End Sub

#End Region

#Region " Properties "

  Public Property TransactionDupeProtectionID() As Integer
    Get
      Return _row.TransactionDupeProtectionID
    End Get

    Set(ByVal Value As Integer)
      _row.TransactionDupeProtectionID = Value
    End Set
  End Property

  Public Property EntityID() As Integer
    Get
      Return _row.EntityID
    End Get
    Set(ByVal value As Integer)
      _row.EntityID = value
    End Set
  End Property

  Public Property SecEntityID() As Integer
    Get
      Return _row.SecEntityID
    End Get
    Set(ByVal value As Integer)
      _row.SecEntityID = value
    End Set
  End Property

  Public Property ThirdEntityID() As Integer
    Get
      Return _row.ThirdEntityID
    End Get
    Set(ByVal value As Integer)
      _row.ThirdEntityID = value
    End Set
  End Property

  ''' <summary>
  ''' Read-only, with no setter, so callers can read the version bytes but never assign them.
  ''' </summary>
  Public ReadOnly Property RowVersion() As Byte()
    Get
      Return _row.RowVersion
    End Get
  End Property

  ''' <summary>
  ''' The column stores an integer, which is cast to and from StepStatuEnum here without any range
  ''' check.
  ''' </summary>
  Public Property StepStatus() As StepStatuEnum
    Get
      Return _row.StepStatus
    End Get
    Set(ByVal value As StepStatuEnum)
      _row.StepStatus = value
    End Set
  End Property

  Public Property LastUpdated() As Date
    Get
      Return _row.LastUpdated
    End Get
    Set(ByVal value As Date)
      _row.LastUpdated = value
    End Set
  End Property

  ''' <summary>
  ''' The integer TransType column is cast to and from the TransactionType enum. Its numeric value
  ''' is also what FindMulti and the database filters compare against.
  ''' </summary>
  Public Property TransactionType() As Transaction.TransactionType
    Get
      Return _row.TransType
    End Get
    Set(ByVal value As Transaction.TransactionType)
      _row.TransType = value
    End Set
  End Property

  Public Property TransactionSubType() As Integer
    Get
      Return _row.TransSubType
    End Get
    Set(value As Integer)
      _row.TransSubType = value
    End Set
  End Property

#End Region

#Region "Validation and Saving"

  ''' <summary>
  ''' Runs the base checks first. Each rule below requires a value of at least 1, so the StepStatus
  ''' value Created (0) cannot be saved; a record must reach BeginTransaction (1) or later first.
  ''' </summary>
  Protected Overrides Sub Validate()
    MyBase.Validate()

    '** EntityID
    If _row.EntityID < 1 Then
      Throw New ArgumentException("You must specify an EntityID")
    End If

    '** TransType
    If _row.TransType < 1 Then
      Throw New ArgumentException("You must specify a TransType")
    End If

    '** StepStatus
    If _row.StepStatus < 1 Then
      Throw New ArgumentException("You must specify a StepStatus")
    End If

  End Sub


  ''' <summary>
  ''' Stamps this record's LastUpdated with the current time before the save. Only this wrapper's
  ''' row gets the new time, even though every row passed in is handed to DBSaveHandler.
  ''' </summary>
  Protected Overrides Sub DBSave(ByRef rows() As DataRow)

    Me.LastUpdated = DateNow()

    DBSaveHandler(GlobalSettings.Database.TableAdapters.TransactionDupeProtections.DataAdapter, rows)

  End Sub

#End Region

#Region "Enums"

  ''' <summary>
  ''' Numeric values: Created 0, BeginTransaction 1, FinishTransaction 1000, ErrorTransaction 9999.
  ''' The list's pending queries treat any status other than 1000 and 9999 as still open.
  ''' </summary>
  Public Enum StepStatuEnum As Integer
    Created = 0
    BeginTransaction = (1 * 1)
    FinishTransaction = (10 * 100)
    ErrorTransaction = 9999
  End Enum

#End Region

#Region "Functions"

  ''' <summary>
  ''' Loads all three entities in one query and then defers to the entity-based overload. For IDs 5,
  ''' 7 and 0, the list string passed to DBFind is "(-1,5,7,0)".
  ''' </summary>
  Public Shared Function ValidForProtection(ByVal EntityID As Integer, ByVal SecEntityID As Integer, ByVal ThirdEntityID As Integer, ByVal TransType As Transaction.TransactionType, ByVal TransSubType As Integer) As Boolean
    Dim Entities As New FinancialEntityList
    Entities.DBFind(True, FinancialEntityList.DBFindEnum.EntityIDList, String.Format("(-1,{0},{1},{2})", EntityID, SecEntityID, ThirdEntityID))

    ' An ID that the query did not return yields whatever Find gives back for it. The next
    ' overload skips any entity that is Nothing.
    Dim Entity As FinancialEntity = Entities.Find(EntityID)
    Dim SecEntity As FinancialEntity = Entities.Find(SecEntityID)
    Dim ThirdEntity As FinancialEntity = Entities.Find(ThirdEntityID)

    Return ValidForProtection(Entity, SecEntity, ThirdEntity, TransType, TransSubType)
  End Function

  ''' <summary>
  ''' Returns True only for Bill transactions where at least one of the three entities has the fund
  ''' ID from GlobalSettings.UserOptions.PhoneCardFund. Every other transaction type returns False.
  ''' </summary>
  Public Shared Function ValidForProtection(ByVal Entity As FinancialEntity, ByVal SecEntity As FinancialEntity, ByVal ThirdEntity As FinancialEntity, ByVal TransType As Transaction.TransactionType, ByVal TransSubType As Integer) As Boolean
    Dim PhoneCardBillFound As Boolean = False

    If TransType = Transaction.TransactionType.Bill Then
      Dim FundID As Integer = GlobalSettings.UserOptions.PhoneCardFund("")
      ' A fund ID of zero or less skips every comparison, so the result stays False.
      If FundID > 0 Then
        ' Once a match is found, the remaining checks short-circuit. For example, with fund ID 42,
        ' Entity 10 and SecEntity 42, the second line sets True and the third line does nothing.
        If Not PhoneCardBillFound AndAlso Not IsNothing(Entity) AndAlso Entity.EntityID = FundID Then PhoneCardBillFound = True
        If Not PhoneCardBillFound AndAlso Not IsNothing(SecEntity) AndAlso SecEntity.EntityID = FundID Then PhoneCardBillFound = True
        If Not PhoneCardBillFound AndAlso Not IsNothing(ThirdEntity) AndAlso ThirdEntity.EntityID = FundID Then PhoneCardBillFound = True
      End If
    End If

    Return PhoneCardBillFound

  End Function

#End Region

End Class

''' <summary>
''' Collection over the TransactionDupeProtections table in its own dataset. Records are loaded by
''' DBFind and returned as new wrapper objects on each access.
''' </summary>
Public Class TransactionDupeProtectionList
  Inherits TableCollectionBase(Of TransactionDupeProtection)

#Region " Private Data "

  ''' <summary>
  ''' Each list owns its dataset. _table is the typed table inside it that all lookups, adds and
  ''' removes use.
  ''' </summary>
  Protected _ds As New dsTransactionDupeProtections
  Protected _table As dsTransactionDupeProtections.TransactionDupeProtectionsDataTable = _ds.TransactionDupeProtections

#End Region

#Region " Constructors "

  Public Sub New()

    '** Set all the autoincrements in the table to -1.
    '** this is done so that records added to the table
    '** but have not yet been saved to the database
    '** do not conflict with records saved to the database.
    '** The records get proper numbers assigned in the Database.
    Dim dc As DataColumn
    ' Only the first auto-increment column found is adjusted, because of Exit For. Unsaved rows
    ' then get IDs of -1, -2, -3 and so on.
    For Each dc In _ds.Tables(0).Columns
      If dc.AutoIncrement Then
        dc.AutoIncrementSeed = -1
        dc.AutoIncrementStep = -1
        Exit For
      End If
    Next dc

    ' The base collection works on the same dataset and table through these fields.
    Me._Baseds = _ds
    Me.Basetable = _table
  End Sub

#End Region

#Region " Properties and Methods "

  ''' <summary>
  ''' Passing this list's dataset means the new record's row is already added to _table by NewData.
  ''' </summary>
  Public Function NewTransactionDupeProtection() As TransactionDupeProtection
    Return New TransactionDupeProtection(_ds)
  End Function

#End Region

#Region " Database select "

  Public Enum DbFindEnum
    ByTransDupeProtectionID
    ByAllPendingProtections
    OpenTransOlderThan
  End Enum

  ''' <summary>
  ''' Builds search criteria on the shared GlobalSettings.Database and then runs the select into
  ''' this list's dataset. The ClearRecords flag is passed on to DBSelectQuery as well.
  ''' </summary>
  Public Function DBFind(ByVal ClearRecords As Boolean, ByVal DBFindType As DbFindEnum, ByVal Value As Object) As Object
    Dim ReturnValue As Object

    Dim db As Database = GlobalSettings.Database
    Dim adp As IDbDataAdapter = GlobalSettings.Database.TableAdapters.TransactionDupeProtections.DataAdapter

    If ClearRecords Then Clear()

    'Added this because DBFind was called twice to get two different pieces of data (for example, balance and batch count).  At the same time, another user did something.  This resulted in data not adding up.  This protects against outdated data.
    _iCurrentRow = 0

    Select Case DBFindType
      Case DbFindEnum.ByTransDupeProtectionID
        ' The final argument is the parameter group. Group 0 is the top level, and group 1 is the
        ' AND group that AddSelectGroup creates.
        db.AddSelectParameter("TransactionDupeProtectionID", Value, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)

      Case DbFindEnum.ByAllPendingProtections
        ' Both StepStatus tests go in one AND group, so the query returns rows whose status is
        ' neither 9999 nor 1000, such as Created (0) and BeginTransaction (1).
        db.AddSelectGroup(1, 0, SearchParameterGroup.LogicalOperationEnum.AndOperation)
        db.AddSelectParameter("StepStatus", TransactionDupeProtection.StepStatuEnum.ErrorTransaction, SearchParameter.ParamTestEnum.NotEqual, SearchParameter.OrderCriteriaEnum.None, False, 1)
        db.AddSelectParameter("StepStatus", TransactionDupeProtection.StepStatuEnum.FinishTransaction, SearchParameter.ParamTestEnum.NotEqual, SearchParameter.OrderCriteriaEnum.None, False, 1)

      Case DbFindEnum.OpenTransOlderThan
        ' Same open-status group as above, plus LastUpdated strictly earlier than Value. This
        ' finds open records that have not been touched since that time.
        db.AddSelectParameter("LastUpdated", Value, SearchParameter.ParamTestEnum.LessThan, SearchParameter.OrderCriteriaEnum.None, False, 0)
        db.AddSelectGroup(1, 0, SearchParameterGroup.LogicalOperationEnum.AndOperation)
        db.AddSelectParameter("StepStatus", TransactionDupeProtection.StepStatuEnum.ErrorTransaction, SearchParameter.ParamTestEnum.NotEqual, SearchParameter.OrderCriteriaEnum.None, False, 1)
        db.AddSelectParameter("StepStatus", TransactionDupeProtection.StepStatuEnum.FinishTransaction, SearchParameter.ParamTestEnum.NotEqual, SearchParameter.OrderCriteriaEnum.None, False, 1)

      Case Else
        Throw New NotImplementedException(DBFindType.ToString)
    End Select

    db.DBSelectQuery(ClearRecords, _ds, adp)

    Return ReturnValue
  End Function

  Public Enum DBFindMultiEnum
    DupeProtectionForInmateAndTransactionType
  End Enum

  ''' <summary>
  ''' Equality match on all five key columns. Value1 to Value5 map in order to EntityID,
  ''' SecEntityID, ThirdEntityID, TransType and TransSubType.
  ''' </summary>
  Public Function DBFind(ByVal ClearRecords As Boolean, ByVal DBFindType As DBFindMultiEnum, ByVal Value1 As Object, ByVal Value2 As Object, ByVal Value3 As Object, ByVal Value4 As Object, ByVal Value5 As Object) As Object
    Dim ReturnValue As Object

    Dim db As Database = GlobalSettings.Database
    Dim adp As IDbDataAdapter = GlobalSettings.Database.TableAdapters.TransactionDupeProtections.DataAdapter

    If ClearRecords Then Clear()

    'Added this because DBFind was called twice to get two different pieces of data (for example, balance and batch count).  At the same time, another user did something.  This resulted in data not adding up.  This protects against outdated data.
    _iCurrentRow = 0

    Select Case DBFindType

      Case DBFindMultiEnum.DupeProtectionForInmateAndTransactionType
        db.AddSelectParameter("EntityID", Value1, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
        db.AddSelectParameter("SecEntityID", Value2, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
        db.AddSelectParameter("ThirdEntityID", Value3, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
        db.AddSelectParameter("TransType", Value4, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
        db.AddSelectParameter("TransSubType", Value5, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)

      Case Else
        Throw New NotImplementedException(DBFindType.ToString)
    End Select

    db.DBSelectQuery(ClearRecords, _ds, adp)

    Return ReturnValue
  End Function

#End Region

#Region " Find "

  Public Enum FindEnum
    ByTransDupeProtectionID
  End Enum

  ''' <summary>
  ''' Searches only the rows already loaded into _table, not the database. Value is put into the
  ''' filter through ToString.
  ''' </summary>
  Public Function FindByType(ByVal FindType As FindEnum, ByVal Value As Object) As TransactionDupeProtection
    Dim TransactionDupeProtectionRow() As dsTransactionDupeProtections.TransactionDupeProtectionsRow = Nothing

    Select Case FindType
      Case FindEnum.ByTransDupeProtectionID
        TransactionDupeProtectionRow = DirectCast(_table.Select(String.Format("TransactionDupeProtectionID = {0}", Value.ToString)), dsTransactionDupeProtections.TransactionDupeProtectionsRow())
    End Select

    ' An upper bound above 0 means two or more matches, so it throws. Below 0 means no match, so
    ' it returns Nothing. Exactly 0 means one match, so that row is wrapped.
    If TransactionDupeProtectionRow.GetUpperBound(0) > 0 Then
      Throw New Exception("Multiple TransactionDupeProtections found with the same identifier.")
    ElseIf TransactionDupeProtectionRow.GetUpperBound(0) < 0 Then
      Return Nothing
    Else
      Return New TransactionDupeProtection(TransactionDupeProtectionRow(0))
    End If
  End Function

  ''' <summary>
  ''' In-memory lookup on all five key columns. For example, EntityID 5, SecEntityID 7,
  ''' ThirdEntityID 0, TransType 3 and subtype 2 give the filter "EntityID = 5 and SecEntityID = 7
  ''' and ThirdEntityID = 0 and TransType = 3 and TransSubType = 2".
  ''' </summary>
  Public Function FindMulti(ByVal EntityID As Integer, ByVal SecEntityID As Integer, ByVal ThirdEntityID As Integer, ByVal TransType As Transaction.TransactionType, ByVal TransSubType As Integer) As TransactionDupeProtection
    Dim TransactionDupeProtectionRow() As dsTransactionDupeProtections.TransactionDupeProtectionsRow = Nothing
    Dim s As New System.Text.StringBuilder

    s.Append(String.Format("EntityID = {0} and ", EntityID))
    s.Append(String.Format("SecEntityID = {0} and ", SecEntityID))
    s.Append(String.Format("ThirdEntityID = {0} and ", ThirdEntityID))
    ' CInt puts the enum's numeric value into the filter, because the column holds integers and
    ' not names.
    s.Append(String.Format("TransType = {0} and ", CInt(TransType)))
    s.Append(String.Format("TransSubType = {0}", TransSubType))

    TransactionDupeProtectionRow = DirectCast(_table.Select(s.ToString), dsTransactionDupeProtections.TransactionDupeProtectionsRow())

    ' Same outcome as FindByType: two or more rows throw, none returns Nothing, and exactly one is
    ' wrapped.
    If TransactionDupeProtectionRow.GetUpperBound(0) > 0 Then
      Throw New Exception("Multiple TransactionDupeProtections found with the same identifier.")
    ElseIf TransactionDupeProtectionRow.GetUpperBound(0) < 0 Then
      Return Nothing
    Else
      Return New TransactionDupeProtection(TransactionDupeProtectionRow(0))
    End If
  End Function

#End Region

#Region " ICollection Implementation "

  Protected Overrides ReadOnly Property ChildItem(ByVal index As Integer) As Object
    Get
      Return Item(index)
    End Get
  End Property

  ''' <summary>
  ''' Without a filter, index runs over _table directly. With the base filter active, it runs over
  ''' FilteredRows instead. Each call makes a new wrapper around the same row.
  ''' </summary>
  Public Shadows ReadOnly Property Item(ByVal index As Integer) As TransactionDupeProtection
    Get
      Dim drList As dsTransactionDupeProtections.TransactionDupeProtectionsRow
      If Not _bFilterActive Then
        drList = _table.Item(index)
        Return New TransactionDupeProtection(drList)
      Else
        With FilteredRows
          drList = DirectCast(.Item(index), dsTransactionDupeProtections.TransactionDupeProtectionsRow)
          Item = New TransactionDupeProtection(drList)
          .Item(index) = drList
        End With
      End If
    End Get
  End Property

#Region " Add "

  ''' <summary>
  ''' The runtime type must be exactly TransactionDupeProtection, so a derived type is rejected. The
  ''' throwaway instance built here exists only to supply that type.
  ''' </summary>
  Public Overloads Overrides Sub Add(ByVal value As TransactionDupeProtection)
    ' Add an item to the collection

    ' Create a temporary instance to check the type of the value parameter
    Dim TransactionDupeProtection As New TransactionDupeProtection

    ' Check that the value is the same type as the temp instance.
    If value.GetType Is TransactionDupeProtection.GetType Then
      _table.AddTransactionDupeProtectionsRow(DirectCast(value.DataRow, dsTransactionDupeProtections.TransactionDupeProtectionsRow))
    Else
      ' Throw an exception if it is not.
      Throw New ArgumentException("Bad data type")
    End If
  End Sub

#End Region

#Region " Remove "

  ''' <summary>
  ''' The cast throws if value is not a TransactionDupeProtection.
  ''' </summary>
  Public Overloads Overrides Sub Remove(ByVal value As Object)
    Remove(DirectCast(value, TransactionDupeProtection))
  End Sub

  ''' <summary>
  ''' Refused while a filter is active. Otherwise it removes the first row whose ID matches and
  ''' returns False if none does.
  ''' </summary>
  Public Overloads Overrides Function Remove(ByVal value As TransactionDupeProtection) As Boolean
    ' Remove an item from the collection.
    Dim row As dsTransactionDupeProtections.TransactionDupeProtectionsRow

    If _bFilterActive Then Throw New Exception("Remove attempted with filter active")

    ' Find the row with the same TransactionDupeProtectionID as the item passed in.
    For Each row In _table.Rows
      If row.TransactionDupeProtectionID = value.TransactionDupeProtectionID Then
        ' Rows.Remove takes the row out of the table outright instead of marking it Deleted.
        ' Returning at once means the For Each never continues over the collection it just
        ' changed.
        _table.Rows.Remove(row)
        Return True
      End If
    Next row
    Return False
  End Function

#End Region

#Region " GetEnumerator "

  ' Implementation of the GetEnumerator method of IEnumerable requires
  ' that we return an implementation of IEnumerator.
  Public Overloads Overrides Function GetEnumerator() As IEnumerator(Of TransactionDupeProtection)

    ' An unlocked enumerator walks the live table, or the parent's filtered rows, by index on
    ' every step.
    Return New TransactionDupeProtectionEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, False, DataViewRowState.CurrentRows)

  End Function

  Public Overloads Overrides Function GetLockedEnumerator() As IEnumerator(Of TransactionDupeProtection)

    ' A locked enumerator takes a snapshot of the rows through Select with the current filter and
    ' sort. Rows added to or removed from the table later do not shift its positions.
    Return New TransactionDupeProtectionEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, True, DataViewRowState.CurrentRows)

  End Function

  ''' <summary>
  ''' Same as the locked enumerator, but the caller chooses which row states to include, for example
  ''' DataViewRowState.Deleted.
  ''' </summary>
  Public Overloads Function GetLockedEnumeratorView(ByVal View As DataViewRowState) As IEnumerator(Of TransactionDupeProtection)

    Return New TransactionDupeProtectionEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, True, View)

  End Function

  Public Class TransactionDupeProtectionEnumerator
    Implements IEnumerator(Of TransactionDupeProtection)
    ' A nested class has access to all the members of its 
    ' container class, even those marked Private.

    ' Implement an enumerator as a nested class so we can access
    ' the parent's privates. This provides tight coupling between
    ' the parent and child.

    Private _iCurrentRow As Integer = -1
    Private _ParentList As TransactionDupeProtectionList
    Private _Rows() As DataRow
    Private _IsLocked As Boolean
    ''' <summary>
    ''' _Rows is filled only when locked. An unlocked enumerator relies entirely on _ParentList for
    ''' its rows.
    ''' </summary>
    Public Sub New(ByVal table As dsTransactionDupeProtections.TransactionDupeProtectionsDataTable, ByVal ParentList As TransactionDupeProtectionList, ByVal filter As String, ByVal sort As String, ByVal IsLocked As Boolean, ByVal view As DataViewRowState)
      If IsLocked Then
        _Rows = table.Select(filter, sort, view)
        _IsLocked = True
      End If

      _ParentList = ParentList
    End Sub

    Private ReadOnly Property _Current() As Object Implements System.Collections.IEnumerator.Current
      Get
        Return Me.Current
      End Get
    End Property

    Public ReadOnly Property Current() As TransactionDupeProtection Implements IEnumerator(Of TransactionDupeProtection).Current
      Get
        'this method returns the current "object" the enumerator is pointing to
        Dim rowListTransactionDupeProtection As dsTransactionDupeProtections.TransactionDupeProtectionsRow
        ' The locked path reads the snapshot. The unlocked path checks the parent's filter state
        ' again on each access, so switching the filter during enumeration changes which rows are
        ' indexed.
        If _IsLocked Then
          With _Rows
            rowListTransactionDupeProtection = DirectCast(_Rows(_iCurrentRow), dsTransactionDupeProtections.TransactionDupeProtectionsRow)
            Current = New TransactionDupeProtection(rowListTransactionDupeProtection)
            _Rows(_iCurrentRow) = rowListTransactionDupeProtection
          End With
        Else
          If _ParentList.IsFilterActive Then
            With _ParentList.FilteredRows
              rowListTransactionDupeProtection = DirectCast(.Item(_iCurrentRow), dsTransactionDupeProtections.TransactionDupeProtectionsRow)
              Current = New TransactionDupeProtection(rowListTransactionDupeProtection)
              .Item(_iCurrentRow) = rowListTransactionDupeProtection
            End With
          Else
            rowListTransactionDupeProtection = _ParentList._table.Item(_iCurrentRow)
            Current = New TransactionDupeProtection(rowListTransactionDupeProtection)
          End If
        End If
      End Get
    End Property

    Public Sub Reset() Implements System.Collections.IEnumerator.Reset
      ' Resets the enumerator to its initial position, which is before 
      ' the first element in the collection. 
      _iCurrentRow = -1
    End Sub

    ''' <summary>
    ''' The position starts at -1, so the first call moves to row 0. A locked enumerator is bounded
    ''' by the snapshot length, and an unlocked one by the parent's current Count.
    ''' </summary>
    Public Function MoveNext() As Boolean Implements System.Collections.IEnumerator.MoveNext
      ' Advances the enumerator to the next element of the collection.

      ' If you use enumerators with a database cursor, then MoveNext()
      ' is probably the only member function you need to implement,
      ' because you will never reset the cursor.

      ' Advance the position
      _iCurrentRow += 1

      ' Check to see if we are at the end of the cursor
      If _IsLocked Then
        If _iCurrentRow > _Rows.Length - 1 Then
          Return False
        Else
          Return True
        End If
      Else
        If _iCurrentRow > _ParentList.Count - 1 Then
          Return False
        Else
          Return True
        End If
      End If
    End Function

    Private disposedValue As Boolean = False        ' To detect redundant calls

    ''' <summary>
    ''' Holds no resources. It only records that Dispose was called.
    ''' </summary>
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
      If Not Me.disposedValue Then
        If disposing Then
        End If
      End If
      Me.disposedValue = True
    End Sub

#Region " IDisposable Support "

    ' Do not change or add Overridable to these methods.
    ' Put cleanup code in Dispose(ByVal disposing As Boolean).

    Public Sub Dispose() Implements IDisposable.Dispose
      Dispose(True)
    End Sub

#End Region
  End Class

#End Region

#End Region

End Class
