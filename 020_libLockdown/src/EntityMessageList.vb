' Wraps a typed dataset of entity messages in a collection that loads rows through clDatabase
' search parameters and hands each row out as a new EntityMessage object. DBFind fills the shared
' dataset from the database, and Find, Item and the enumerators then read that same table. Add and
' Remove change only the in-memory table. The nested enumerator either walks the live table by
' index, following whatever filter the list has active at each read, or walks a snapshot taken
' once with the list's current filter and sort.
Imports System.Data.SqlClient
Imports clDatabase

Public Class EntityMessageList
    Inherits TableCollectionBase(Of EntityMessage)
    'A type-specific collection containing EntityMessage objects.

    '  put these declarations at top of all subclasses
    Protected _ds As dsEntityMessages
    Protected _table As dsEntityMessages.EntityMessagesDataTable


    ''' <summary>
    ''' Builds a private dataset and adjusts its key column, then hands the dataset and table to the
    ''' base class so its filtering and counting work on the same rows.
    ''' </summary>
    Public Sub New()
        _ds = New dsEntityMessages
        _table = _ds.EntityMessages

        'configure compile so that when new records are added, they are numberically lower than any actual values

        Dim myDataColumn As DataColumn
        ' Exit For stops the loop at the first auto-increment column found. With seed and step of
        ' -1, rows added locally get keys -1, -2, -3 in the order they are added.
        For Each myDataColumn In _ds.Tables(0).Columns
            If myDataColumn.AutoIncrement Then
                myDataColumn.AutoIncrementSeed = -1
                myDataColumn.AutoIncrementStep = -1
                Exit For
            End If
        Next
        ' if more than one autoincrement column available, repeat

        ' end of boilerplate code

        _Baseds = _ds
        Basetable = _table
    End Sub

    '  if derived object, you don't use New because you aren't going to instantiate any 
    '  dataset, you inherit it from the base table you are using
    ' all you need is the factory method

    Public Function NewEntityMessages() As EntityMessage
        '  ... your constructor does not take a new ds parameter
        '  ... so you create this factory method which automatically passes in
        '  the protected member ds to the constructor

        Return New EntityMessage(_ds)
    End Function

    ''' <summary>
    ''' Adds one set of search parameters, chosen by Type, to the shared Database object, then runs
    ''' the query into this list's dataset. Value is ignored by All and AllApprovedUnread, and
    ''' ClearRecords is passed straight to DBSelectQuery.
    ''' </summary>
    Public Function DBFind(ClearRecords As Boolean, Type As DBFindEnum, Value As Object) As Object
        Dim db As Database = GlobalSettings.Database
        Dim da As IDbDataAdapter = GlobalSettings.Database.TableAdapters.EntityMessages.DataAdapter

        ' Resets the base class row cursor; each enumerator keeps its own separate position.
        _iCurrentRow = 0

        Select Case Type
            Case DBFindEnum.All
                ' A GreaterThan 0 test on the key gives the All case a condition that every
                ' message with a positive ID passes.
                db.AddSelectParameter("EntityMessageID", 0, SearchParameter.ParamTestEnum.GreaterThan, SearchParameter.OrderCriteriaEnum.None, False, 0)
            Case DBFindEnum.ByMessageID
                db.AddSelectParameter("EntityMessageID", Value, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
            Case DBFindEnum.AllByRecipientID
                db.AddSelectParameter("RecipientEntityID", Value, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
            Case DBFindEnum.AllBySenderID
                db.AddSelectParameter("SenderEntityID", Value, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
            Case DBFindEnum.ApprovedForEntityID
                ' Groups 1 and 2 are both created under group 0 with the Or operation. Group 1
                ' holds the sender and recipient tests for the same entity, and group 2 holds the
                ' two approved review statuses.
                db.AddSelectGroup(1, 0, clDatabase.SearchParameterGroup.LogicalOperationEnum.OrOperation)
                db.AddSelectParameter("SenderEntityID", Value, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 1)
                db.AddSelectParameter("RecipientEntityID", Value, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 1)
                db.AddSelectGroup(2, 0, clDatabase.SearchParameterGroup.LogicalOperationEnum.OrOperation)
                db.AddSelectParameter("ReviewStatus", EntityMessage.ReviewStatusType.Approved_Auto, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 2)
                db.AddSelectParameter("ReviewStatus", EntityMessage.ReviewStatusType.Approved_ByUser, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 2)
            Case DBFindEnum.AllApprovedUnread
                db.AddSelectGroup(2, 0, clDatabase.SearchParameterGroup.LogicalOperationEnum.OrOperation)
                db.AddSelectParameter("ReviewStatus", EntityMessage.ReviewStatusType.Approved_Auto, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 2)
                db.AddSelectParameter("ReviewStatus", EntityMessage.ReviewStatusType.Approved_ByUser, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 2)
                ' IsRead goes into group 0 beside group 2, which holds the two approved statuses;
                ' no group 1 is created in this case.
                db.AddSelectParameter("IsRead", 0, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
        End Select

        ' Runs the parameters added above against the EntityMessages adapter and fills _ds.
        db.DBSelectQuery(ClearRecords, _ds, da)

    End Function

    ''' <summary>
    ''' Searches the in-memory table only, not the database, so DBFind must have loaded the rows
    ''' first. GetUpperBound returns -1 for no match, 0 for one match and more for several; two
    ''' matching rows give 1 and raise the exception.
    ''' </summary>
    Public Overloads Function Find(GroupID As Integer) As EntityMessage
        'return a specific full author record with matching key
        'if not found return nothing

        Dim rowArray As dsEntityMessages.EntityMessagesRow()
        Dim iMax As Integer 'upper bound of array
        Dim filter As String
        ' The integer is joined into a DataTable filter expression; for example, GroupID 7 gives
        ' "GroupID = 7".
        filter = "GroupID = " & GroupID.ToString

        rowArray = CType(_table.Select(filter), dsEntityMessages.EntityMessagesRow())

        iMax = rowArray.GetUpperBound(0)

        Select Case iMax
            Case Is > 0
                Throw New Exception("Multiple EntityMessages found with the same identifiers.")
            Case Is < 0
                Return Nothing
            Case Else
                Return New EntityMessage(rowArray(0))
        End Select

    End Function


    ''' <summary>
    ''' Walks the list through GetEnumerator, so an active filter limits which recipients appear,
    ''' and a repeated recipient appears each time. Recipients 5 and 7 give "(-1,5,7)", and an empty
    ''' list gives "(-1)".
    ''' </summary>
    Public Function BuildToEntityList() As String
        ' return a string of recipient entity IDs, comma separated
        ' -- for use in SQL ... WHERE EntityID in ({return string}) 
        ' always add -1 at start of list because in SQL, you never want an empty string
        ' and no EntityID will ever be -1

        BuildToEntityList = "(-1"
        For Each EntityMessage As EntityMessage In Me
            BuildToEntityList &= "," & EntityMessage.RecipientEntityID
        Next
        BuildToEntityList &= ")"
    End Function


    ''' <summary>
    ''' Lets the base class fetch items by index through the typed Item property below.
    ''' </summary>
    Protected Overrides ReadOnly Property ChildItem(ByVal index As Integer) As Object
        Get
            Return Item(index)
        End Get
    End Property

    ''' <summary>
    ''' The index counts positions in FilteredRows when the filter is on and in the whole table
    ''' otherwise, so the same index can name different rows depending on filter state. Each read
    ''' builds a new EntityMessage.
    ''' </summary>
    Public Shadows Property Item(ByVal index As Integer) As EntityMessage
        Get
            Dim row As dsEntityMessages.EntityMessagesRow

            If _bFilterActive = False Then
                row = _table(index)
                '        comment - first, getting table row object
                Return New EntityMessage(row)
                '        second, creating properly typed data object from table object (which we created above)
            Else
                Return New EntityMessage(FilteredRows(index))
            End If


        End Get
        Set(ByVal Value As EntityMessage)
            ' Assignment by index is refused; Add and Remove are the ways to change the list.
            Throw New Exception("Item Set NOT IMPLEMENTED")
        End Set
    End Property

    ''' <summary>
    ''' The runtime type must exactly match that of a newly built EntityMessage, so derived types
    ''' are rejected. The row is added to this table as it is, and ADO.NET refuses a row that
    ''' already belongs to another table.
    ''' </summary>
    Public Overrides Sub Add(ByVal value As EntityMessage)
        Dim PassedTypeTest As New EntityMessage
        If value.GetType Is PassedTypeTest.GetType Then
            _table.AddEntityMessagesRow(CType(value.DataRow, dsEntityMessages.EntityMessagesRow))
        Else
            Throw New Exception("Bad data type")
        End If

    End Sub

    ''' <summary>
    ''' Untyped overload for the base class; a value that is not an EntityMessage fails the cast
    ''' with an InvalidCastException.
    ''' </summary>
    Public Overrides Sub Remove(ByVal value As Object)

        Remove(CType(value, EntityMessage))

    End Sub

    ''' <summary>
    ''' Rows are matched by EntityMessageID, not by object identity, so any EntityMessage carrying
    ''' the same ID removes the row.
    ''' </summary>
    Public Overrides Function Remove(ByVal value As EntityMessage) As Boolean
        If _bFilterActive = True Then
            Throw New Exception("Remove attempted with filter active")
        End If

        Dim row As dsEntityMessages.EntityMessagesRow
        'this needs to find a corresponding datarow to bRowDeleted from the datatable
        'then bRowDeleted it from the datatable

        For Each row In _table.Rows
            If row.EntityMessageID = value.EntityMessageID Then
                ' Rows.Remove detaches the row instead of marking it Deleted, so it leaves the
                ' in-memory table only. Returning at once stops the For Each from carrying on over
                ' a collection that has just changed, which would throw.
                _table.Rows.Remove(row)
                Return True
            End If
        Next

        ' Reached when no row carries that ID.
        Return False
    End Function

    Public Overrides Function GetEnumerator() As System.Collections.Generic.IEnumerator(Of EntityMessage)
        ' Unlocked: each step reads the live list, so rows added or removed during the loop shift
        ' which rows are visited.
        Return New EntityMessagesEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, False)
    End Function

    Public Overrides Function GetLockedEnumerator() As System.Collections.Generic.IEnumerator(Of EntityMessage)
        ' Locked: rows are copied into a list once, using the current filter and sort and current
        ' (not deleted) rows only, so later table changes don't alter which rows are visited.
        Return New EntityMessagesEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, True)
    End Function


    Public Class EntityMessagesEnumerator
        Implements System.Collections.Generic.IEnumerator(Of EntityMessage)

        Private _iCurrentRow As Integer = -1

        Private _ParentList As EntityMessageList

        ''' <summary>
        ''' Filled only for a locked enumerator and left as Nothing otherwise.
        ''' </summary>
        Private _rows As List(Of DataRow)
        Private _IsLocked As Boolean


        ''' <summary>
        ''' There is nothing to release; the enumerator holds only references.
        ''' </summary>
        Public Sub Dispose() Implements System.Collections.Generic.IEnumerator(Of EntityMessage).Dispose

        End Sub

        Public Sub New(table As dsEntityMessages.EntityMessagesDataTable, ParentList As EntityMessageList, filter As String, sort As String, IsLocked As Boolean)
            If IsLocked Then
                ' DataTable.Select applies the filter and sort strings as DataView expressions and
                ' returns the matching rows in sorted order.
                _rows = New List(Of DataRow)(table.Select(filter, sort, System.Data.DataViewRowState.CurrentRows))
                _IsLocked = IsLocked
            End If
            _ParentList = ParentList
        End Sub


        Private ReadOnly Property System_Collections_IEnumerator_Current As Object Implements System.Collections.IEnumerator.Current
            Get
                Return Current
            End Get
        End Property

        ''' <summary>
        ''' Before the first MoveNext, or after MoveNext returns False, the index is out of range
        ''' and the row lookup throws.
        ''' </summary>
        Public ReadOnly Property Current() As EntityMessage Implements System.Collections.Generic.IEnumerator(Of EntityMessage).Current
            Get
                Dim oEntityMessage As EntityMessage
                If _IsLocked Then
                    oEntityMessage = New EntityMessage(CType(_rows(_iCurrentRow), dsEntityMessages.EntityMessagesRow))
                    Return oEntityMessage
                Else
                    ' The parent's filter is checked on every read, so switching the filter during
                    ' a loop changes which rows come back.
                    If _ParentList.IsFilterActive Then
                        oEntityMessage = New EntityMessage(CType(_ParentList.FilteredRows(_iCurrentRow), dsEntityMessages.EntityMessagesRow))
                        Return oEntityMessage
                    Else
                        oEntityMessage = New EntityMessage(_ParentList._table(_iCurrentRow))
                        Return oEntityMessage
                    End If

                End If

            End Get
        End Property

        ''' <summary>
        ''' Advances first and checks afterwards: starting from -1, the first call moves to row 0
        ''' and returns True only if a row exists. When unlocked, the bound comes from the parent's
        ''' Count at each call.
        ''' </summary>
        Public Function MoveNext() As Boolean Implements System.Collections.Generic.IEnumerator(Of EntityMessage).MoveNext
            _iCurrentRow += 1
            If _IsLocked Then
                If _iCurrentRow > _rows.Count - 1 Then
                    Return False
                End If
            Else
                If _iCurrentRow > _ParentList.Count - 1 Then
                    Return False
                End If
            End If
            Return True
        End Function


        ''' <summary>
        ''' Moves back to before the first row of the same source; a locked snapshot is not taken
        ''' again.
        ''' </summary>
        Public Sub Reset() Implements System.Collections.Generic.IEnumerator(Of EntityMessage).Reset
            _iCurrentRow = -1
        End Sub

    End Class

    ''' <summary>
    ''' Values are explicit and grouped with gaps; DBFind matches on the members, so the gaps play
    ''' no part there.
    ''' </summary>
    Public Enum DBFindEnum
        All = 0
        ByMessageID = 1

        AllByRecipientID = 10
        AllBySenderID = 11
        AllApprovedUnread = 12

        ApprovedForEntityID = 20
    End Enum

End Class
