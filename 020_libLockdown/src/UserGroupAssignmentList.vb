' Wraps a typed dataset of user-to-group assignment rows as a strongly typed collection of
' UserGroupAssignment objects. DBFind fills the dataset through the shared Database object and its
' table adapter. After that, Find, Item and the enumerators read only the rows already in memory,
' wrapping each row in a new UserGroupAssignment. Add and Remove change only the in-memory table.
' The nested enumerator walks either the live table or a snapshot taken when it is created.
Imports clDatabase
Public Class UserGroupAssignmentList
    Inherits TableCollectionBase(Of UserGroupAssignment)
    Protected _ds As New clDatabase.dsUserGroupAssignments
    Protected _table As clDatabase.dsUserGroupAssignments.UserGroupAssignmentsDataTable = _ds.UserGroupAssignments
    ''' <summary>
    ''' Makes the first auto-increment column count down from -1, so rows created in memory get keys
    ''' -1, -2, -3 and so on, which cannot match any zero or positive key loaded from the database.
    ''' </summary>
    Public Sub New()
        For Each col As DataColumn In _ds.Tables(0).Columns
            If col.AutoIncrement Then
                col.AutoIncrementSeed = -1
                col.AutoIncrementStep = -1
                Exit For
            End If
        Next
        ' Hands the same dataset and table to the base class, so its members and this class work
        ' on one set of rows.
        Me._Baseds = _ds
        Me.Basetable = _table
    End Sub
    ''' <summary>
    ''' The new object is built against this list's dataset; Add is the method here that puts its
    ''' row into the table.
    ''' </summary>
    Public Function NewUserGroupAssignment() As UserGroupAssignment
        Return New UserGroupAssignment(_ds)
    End Function

    Public Enum DBFindEnum
        ByID = 1
        All = 2
        ByGroupID = 3
        ByUserID = 4
    End Enum
    ''' <summary>
    ''' Empties the list and resets the row position, then runs one query on the chosen column,
    ''' value and test, passing True for the flag that UserList.DBFind calls ClearRecords. Results
    ''' land in _ds and are read afterwards through Item or enumeration. Value is ignored for All,
    ''' and a Type outside the enum still clears the list but runs no query.
    ''' </summary>
    Public Function DBFind(ByVal Type As DBFindEnum, ByVal Value As Object) As Object
        With Globals.GlobalSettings.Database
            Dim adapter As IDbDataAdapter = Globals.GlobalSettings.Database.TableAdapters.UserGroupAssignments.DataAdapter
            Me.Clear()
            Me._iCurrentRow = 0
            Select Case Type
                Case DBFindEnum.ByID
                    .DBSelectQuery(True, _ds, adapter, "GroupAssignmentID", Value, SearchParameter.ParamTestEnum.Equal)
                Case DBFindEnum.All
                    ' GroupAssignmentID <> "0" works as a match-all, selecting every assignment
                    ' with a non-zero key.
                    .DBSelectQuery(True, _ds, adapter, "GroupAssignmentID", "0", SearchParameter.ParamTestEnum.NotEqual)
                Case DBFindEnum.ByGroupID
                    .DBSelectQuery(True, _ds, adapter, "GroupID", Value, SearchParameter.ParamTestEnum.Equal)
                Case DBFindEnum.ByUserID
                    .DBSelectQuery(True, _ds, adapter, "UserID", Value, SearchParameter.ParamTestEnum.Equal)
            End Select
        End With
    End Function
    Public Enum FindEnum
        ByUserID = 0
        ByGroupID = 1
    End Enum

    ''' <summary>
    ''' Searches only loaded rows with a DataTable filter expression; the integer Value needs no
    ''' quoting.
    ''' </summary>
    Public Overloads Function Find(ByVal Type As FindEnum, ByVal Value As Integer) As UserGroupAssignment
        Dim rows() As clDatabase.dsUserGroupAssignments.UserGroupAssignmentsRow
        Select Case Type
            Case FindEnum.ByGroupID
                rows = CType(Me._table.Select("GroupID = " & Value.ToString), clDatabase.dsUserGroupAssignments.UserGroupAssignmentsRow())
            Case FindEnum.ByUserID
                rows = CType(Me._table.Select("UserID = " & Value.ToString), clDatabase.dsUserGroupAssignments.UserGroupAssignmentsRow())
        End Select

        ' GetUpperBound(0) is the count minus one: three matches give 2 and throw, one match gives
        ' 0 and is returned, and no match gives -1 and yields Nothing.
        If rows.GetUpperBound(0) > 0 Then
            Throw New Exception("Multiple users found with the same identifiers.")
        ElseIf rows.GetUpperBound(0) < 0 Then
            Find = Nothing
        Else
            Find = New UserGroupAssignment(rows(0))
        End If
    End Function

    ''' <summary>
    ''' Builds a parenthesised, comma-separated list of every item's UserID, always led by 0:
    ''' UserIDs 5 and 7 give "(0, 5, 7)", and an empty list gives "(0)".
    ''' </summary>
    Public Function MakeUserAssignmentListString() As String
        Dim ug As UserGroupAssignment
        Me.Reset()
        MakeUserAssignmentListString = ""
        If Me IsNot Nothing Then
            MakeUserAssignmentListString = "(0"
            If Me.Count > 0 Then
                For Each ug In Me
                    ' After "(0" the length is already 2, so every UserID, the first included,
                    ' gets ", " before it.
                    If MakeUserAssignmentListString.Length >= 2 Then
                        MakeUserAssignmentListString = MakeUserAssignmentListString & ", "
                    End If
                    MakeUserAssignmentListString = MakeUserAssignmentListString & ug.UserID
                Next
            End If
            MakeUserAssignmentListString = MakeUserAssignmentListString & ")"
        End If
    End Function
    Protected Overrides ReadOnly Property ChildItem(ByVal index As Integer) As Object
        Get
            Return Me.Item(index)
        End Get
    End Property


    ''' <summary>
    ''' With no filter, index is a position in the whole table; with a filter active, it is a
    ''' position in FilteredRows, so the same index can name different rows. Each read returns a new
    ''' wrapper over the same row.
    ''' </summary>
    Default Public Overloads Property Item(ByVal index As Integer) As UserGroupAssignment
        Get
            ' Return the (index+1)th row in the table
            Dim row As clDatabase.dsUserGroupAssignments.UserGroupAssignmentsRow
            If Not Me._bFilterActive Then
                row = _table(index)
                Return New UserGroupAssignment(row)
            Else
                Dim oRow As DataRow = Me.FilteredRows.Item(index)
                row = CType(oRow, clDatabase.dsUserGroupAssignments.UserGroupAssignmentsRow)
                Dim oreturn As UserGroupAssignment = New UserGroupAssignment(row)
                Me.FilteredRows.Item(index) = row
                Return oreturn
            End If
        End Get
        Set(ByVal Value As UserGroupAssignment)
            'Shouldn't really be used... Values can be set either through the
            'Object or the Database methods. Besides, we can't necessarily set
            'a given field... being strictly typed requires that we specify a
            'setable proprty... we could have a setable property for every
            'database column... but that exposes the interface too much. We'll
            'Copy the Add method... with undefined fields.
            Throw New Exception("Item Set NOT IMPLEMENTED")
        End Set
    End Property

    Public Overrides Sub Add(ByVal value As UserGroupAssignment)
        ' GetType Is compares the exact runtime type, so an object of a derived class is rejected,
        ' and a Nothing value fails with a NullReferenceException.
        If value.GetType Is GetType(UserGroupAssignment) Then
            With value
                _table.AddUserGroupAssignmentsRow(DirectCast(.DataRow, clDatabase.dsUserGroupAssignments.UserGroupAssignmentsRow))
            End With
        Else
            Throw New Exception("Bad data type")
        End If
    End Sub

    'Strongly typed shouldn't prevent us from some generic functions
    Public Overrides Sub Remove(ByVal value As Object)
        ' Casts and forwards to the typed overload, so a value of another type raises
        ' InvalidCastException.
        Remove(CType(value, UserGroupAssignment))
    End Sub
    ''' <summary>
    ''' Rows.Remove detaches the first row with a matching GroupAssignmentID rather than marking it
    ''' Deleted, so a later adapter update sends no delete for it. Returns False when nothing
    ''' matches.
    ''' </summary>
    Public Overrides Function Remove(ByVal value As UserGroupAssignment) As Boolean
        If Me._bFilterActive Then Throw New Exception("Remove attempted with filter active")
        Dim row As clDatabase.dsUserGroupAssignments.UserGroupAssignmentsRow
        For Each row In Me._table.Rows
            If row.GroupAssignmentID = value.GroupAssignmentID Then
                Me._table.Rows.Remove(row)
                ' Returning at once keeps the For Each from stepping on through a collection that
                ' has just changed.
                Return True
            End If
        Next
        Return False
    End Function

    Public Overrides Function GetEnumerator() As System.Collections.Generic.IEnumerator(Of UserGroupAssignment)
        ' The unlocked enumerator reads the parent live on each step; the locked one snapshots the
        ' rows matching the current filter and sort.
        Return New UserGroupAssignmentsEnumerator(Me._table, Me, Me._sCurrentFilter, Me._sCurrentSort, False)
    End Function
    Public Overrides Function GetLockedEnumerator() As System.Collections.Generic.IEnumerator(Of UserGroupAssignment)
        Return New UserGroupAssignmentsEnumerator(Me._table, Me, Me._sCurrentFilter, Me._sCurrentSort, True)
    End Function

    'The Enumerator isn't as simple or as pritty as it could be in Visual Basic.NET
    'but might be more so in C# (which doesn't seem to want to make its way to the
    'compact framework)
    Public Class UserGroupAssignmentsEnumerator
        Implements System.Collections.Generic.IEnumerator(Of UserGroupAssignment)

        ''' <summary>
        ''' Starts at -1 so the first MoveNext lands on row 0.
        ''' </summary>
        Private _iCurrentRow As Integer = -1
        Private _ParentList As UserGroupAssignmentList
        Private _rows As System.Collections.Generic.List(Of DataRow)
        Private _IsLocked As Boolean

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub

        Public Sub New(ByVal table As clDatabase.dsUserGroupAssignments.UserGroupAssignmentsDataTable, ByVal ParentList As UserGroupAssignmentList, ByVal filter As String, ByVal sort As String, ByVal IsLocked As Boolean)
            If IsLocked Then
                ' Copying the matching current rows, in sort order, into a List fixes what a
                ' locked enumerator visits, even if the table later gains or loses rows.
                Me._rows = New System.Collections.Generic.List(Of DataRow)(table.Select(filter, sort, DataViewRowState.CurrentRows))
                Me._IsLocked = IsLocked
            End If
            Me._ParentList = ParentList
        End Sub



#Region " IEnumerator Implementation "

        Private ReadOnly Property System_Collections_IEnumerator_Current() As Object _
        Implements System.Collections.IEnumerator.Current
            Get
                Return Me.Current()
            End Get
        End Property

        ''' <summary>
        ''' A locked enumerator reads its snapshot. An unlocked one checks the parent's filter on
        ''' every read, so toggling the filter mid-loop switches the source at the same index.
        ''' </summary>
        Public ReadOnly Property Current() As UserGroupAssignment Implements System.Collections.Generic.IEnumerator(Of UserGroupAssignment).Current
            Get
                Dim row As clDatabase.dsUserGroupAssignments.UserGroupAssignmentsRow
                If Me._IsLocked Then
                    row = CType(Me._rows.Item(Me._iCurrentRow), clDatabase.dsUserGroupAssignments.UserGroupAssignmentsRow)
                    Dim oreturn As UserGroupAssignment = New UserGroupAssignment(row)
                    Me._rows.Item(Me._iCurrentRow) = row
                    Return oreturn
                Else
                    If Me._ParentList.IsFilterActive Then
                        Dim oRow As DataRow = Me._ParentList.FilteredRows.Item(Me._iCurrentRow)
                        row = CType(oRow, clDatabase.dsUserGroupAssignments.UserGroupAssignmentsRow)
                        Dim oreturn As UserGroupAssignment = New UserGroupAssignment(row)
                        Me._ParentList.FilteredRows.Item(Me._iCurrentRow) = row
                        Return oreturn
                    Else
                        row = Me._ParentList._table(Me._iCurrentRow)
                        Return New UserGroupAssignment(row)
                    End If
                End If
            End Get

        End Property

        ' Implement the MoveNext() procedure of the IEnumerator interface
        ' Notice that there's no simple way to make this generic
        Public Function MoveNext() As Boolean _
        Implements System.Collections.IEnumerator.MoveNext
            ' An unlocked enumerator bounds against the parent's Count, read fresh each step, so
            ' items added or removed during the loop move where it stops.
            Me._iCurrentRow += 1
            If Me._IsLocked Then
                If Me._iCurrentRow > Me._rows.Count - 1 Then
                    Return False
                Else
                    Return True
                End If
            Else
                If Me._iCurrentRow > Me._ParentList.Count - 1 Then
                    Return False
                Else
                    Return True
                End If
            End If
        End Function

        ' Implement the Reset() procedure of the IEnumerator interface
        Public Sub Reset() Implements System.Collections.IEnumerator.Reset
            ' -1 makes the next MoveNext start again at the first row.
            Me._iCurrentRow = -1
        End Sub
#End Region

    End Class
End Class
