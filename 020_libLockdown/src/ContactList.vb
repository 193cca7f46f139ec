' Loads contact rows from the shared GlobalSettings.Database into a typed contacts data set and
' hands them out as Contact objects that wrap those rows. A caller builds the list, fills it with
' a DBFind overload chosen by a DBFindEnum value, and then reads the in-memory table through Find,
' FindPrimary, FindAlternate, Item or an enumerator. None of those readers query the database, so
' DBFind has to run first. Every reader works on the one ContactsDataTable in _table and honours
' the inherited filter state. Add, Remove and the enumerators work on that same table.
Imports libLockdown.Globals.GlobalSettings
Imports clDatabase.Database
Imports clDatabase.dsContacts
Imports clDatabase
Imports clDatabase.SearchParameter

Public Class ContactList
    Inherits TableCollectionBase(Of Contact)

    Protected _ds As dsContacts
    Protected _table As ContactsDataTable

    Public Sub New()
        Dim Column As DataColumn
        _ds = New dsContacts
        _table = _ds.Contacts
        ' Only the first auto-increment column of the data set's first table is changed, because
        ' of the Exit For. New rows there get the keys -1, -2, -3 and so on, which stay apart from
        ' the ContactID > 0 range that the All search asks for.
        For Each Column In _ds.Tables(0).Columns
            If (Column.AutoIncrement) Then
                Column.AutoIncrementSeed = -1
                Column.AutoIncrementStep = -1
                Exit For
            End If
        Next
        ' The base class is handed the same data set and table, so the inherited members and this
        ' class share one set of rows.
        _Baseds = _ds
        Basetable = _table
    End Sub

    Public Function NewContact() As Contact
        Return New Contact(_ds)
    End Function

    Public Enum DBFindEnum
        ByID = 1
        All = 2
        ByEntityID = 3
        ByEntityIDAndType
        AllForActiveEntities
        EntityIDList
        ByGUIDRef
        EntityIDListAll
        EntityIDListAndType
        ByIDList
        ByEntityIDAndTypeIncludeInactive
        ReleaseToContactIDList
    End Enum

    ''' <summary>
    ''' Allows only digits, commas, parentheses and whitespace, so "(3, 7)" passes and "(3;7)" fails
    ''' at the semicolon. An empty string passes because the loop never runs.
    ''' </summary>
    Private Shared Function IsSafeIDList(ByVal List As String) As Boolean
        For Each Ch As Char In List
            If Not ((Ch >= "0"c AndAlso Ch <= "9"c) OrElse Ch = ","c OrElse Ch = "("c OrElse Ch = ")"c OrElse Char.IsWhiteSpace(Ch)) Then
                Return False
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' The two-value form routes ByEntityID here. DBFind(ByEntityID, 5, 2) adds Type = 2 and
    ''' ContactID ordering, while the one-value form with 5 filters only on EntityID and IsActive.
    ''' </summary>
    Function DBFind(ByVal Type As DBFindEnum, ByVal Value1 As Object, ByVal Value2 As Object)
        DBFind(True, Type, Value1, Value2)
    End Function
    Function DBFind(ByVal ClearRecords As Boolean, ByVal Type As DBFindEnum, ByVal Value1 As Object, ByVal Value2 As Object)
        Dim db As clDatabase.Database = GlobalSettings.Database
        Dim DataAdapter As IDbDataAdapter = GlobalSettings.Database.TableAdapters.Contacts.DataAdapter
        If (ClearRecords) Then
            Clear()
        End If
        ' The inherited row cursor goes back to the start on every search, even when ClearRecords
        ' is False and old rows are kept. A type with no matching Case queries nothing but still
        ' clears and resets.
        _iCurrentRow = 0
        Select Case Type
            Case DBFindEnum.ByEntityIDAndType, DBFindEnum.ByEntityID
                ' All parameters for a case are added to the shared Database object before
                ' DBSelectQuery runs. The same ClearRecords flag is handed on to that call.
                db.AddSelectParameter("EntityID", Value1)
                db.AddSelectParameter("Type", Value2)
                ' The ContactID entry uses ParamTestEnum.NoTest with Ascending order rather than a
                ' comparison on the value 0.
                db.AddSelectParameter("ContactID", 0, ParamTestEnum.NoTest, clDatabase.SearchParameter.OrderCriteriaEnum.Ascending)
                db.AddSelectParameter("IsActive", 1)
                db.DBSelectQuery(ClearRecords, _ds, DataAdapter)
            Case DBFindEnum.EntityIDListAndType
                db.AddSelectParameter("IsActive", 1)
                db.AddSelectParameter("EntityID", Value1, ParamTestEnum.InList)
                db.AddSelectParameter("Type", Value2)
                db.DBSelectQuery(ClearRecords, _ds, DataAdapter)
            ' This case is the same as ByEntityIDAndType except that it has no IsActive = 1
            ' condition, so inactive contacts load too.
            Case DBFindEnum.ByEntityIDAndTypeIncludeInactive
                db.AddSelectParameter("EntityID", Value1)
                db.AddSelectParameter("Type", Value2)
                db.AddSelectParameter("ContactID", 0, ParamTestEnum.NoTest, clDatabase.SearchParameter.OrderCriteriaEnum.Ascending)
                db.DBSelectQuery(ClearRecords, _ds, DataAdapter)
        End Select
    End Function
    Function DBFind(ByVal Type As DBFindEnum, Optional ByVal Value As Object = Nothing)
        DBFind(True, Type, Value)
    End Function
    Function DBFind(ByVal ClearRecords As Boolean, ByVal Type As DBFindEnum, ByVal Value As Object)
        Dim db As clDatabase.Database = GlobalSettings.Database
        Dim DataAdapter As IDbDataAdapter = GlobalSettings.Database.TableAdapters.Contacts.DataAdapter
        If (ClearRecords) Then
            Clear()
        End If
        _iCurrentRow = 0
        Select Case Type
            Case DBFindEnum.ByID
                ' ByID passes the column and value straight to DBSelectQuery instead of queueing
                ' parameters.
                db.DBSelectQuery(ClearRecords, _ds, DataAdapter, "ContactID", Value)
            Case DBFindEnum.All
                db.AddSelectParameter("ContactID", 0, ParamTestEnum.GreaterThan)
                db.AddSelectParameter("IsActive", 1)
                db.DBSelectQuery(ClearRecords, _ds, DataAdapter)
            Case DBFindEnum.ByEntityID
                db.AddSelectParameter("EntityID", Value)
                db.AddSelectParameter("IsActive", 1)
                db.DBSelectQuery(ClearRecords, _ds, DataAdapter)
            Case DBFindEnum.AllForActiveEntities
                ' Passthrough sends the text as a raw condition. Here it limits contacts to active
                ' ones whose entity is also active in Entities.
                db.DBSelectQuery(ClearRecords, _ds, DataAdapter, " IsActive = 1 AND EntityID IN (SELECT EntityID From Entities WHERE IsActive = 1)", 0, ParamTestEnum.Passthrough)
            Case DBFindEnum.EntityIDList
                ' The list text is joined into a Passthrough condition as it stands, so it is
                ' checked first and rejected with ArgumentException. An example is "(4,8)".
                If Not IsSafeIDList(Value.ToString) Then Throw New ArgumentException("Invalid ID list.")
                db.AddSelectParameter(" IsActive = 1 AND EntityID IN " + Value.ToString, 0, ParamTestEnum.Passthrough)
                db.DBSelectQuery(ClearRecords, _ds, DataAdapter)
            Case DBFindEnum.EntityIDListAll
                If Not IsSafeIDList(Value.ToString) Then Throw New ArgumentException("Invalid ID list.")
                ' Unlike EntityIDList, this condition has no IsActive term, so inactive contacts
                ' are included.
                db.AddSelectParameter("EntityID IN " + Value.ToString, 0, ParamTestEnum.Passthrough)
                db.DBSelectQuery(ClearRecords, _ds, DataAdapter)
            Case DBFindEnum.ByGUIDRef
                db.AddSelectParameter("GUIDRef", Value)
                db.DBSelectQuery(ClearRecords, _ds, DataAdapter)
            Case DBFindEnum.ByIDList
                If Not IsSafeIDList(Value.ToString) Then Throw New ArgumentException("Invalid ID list.")
                db.AddSelectParameter(" IsActive = 1 AND ContactID IN " + Value.ToString, 0, ParamTestEnum.Passthrough)
                db.DBSelectQuery(ClearRecords, _ds, DataAdapter)
            Case DBFindEnum.ReleaseToContactIDList
                ' The contacts debit cards were released to, by a list such as "(-1,5,9)" from
                ' DebitReleaseList.BuildReleaseToContactIDList.
                db.AddSelectParameter("ContactID", Value, ParamTestEnum.InList)
                db.DBSelectQuery(ClearRecords, _ds, DataAdapter)
        End Select
    End Function

    Public Enum FindEnum
        ByContactID
        ByEntityID
        PrimaryByEntityID
    End Enum

    Public Function Find(ByVal ContactID As Long) As Contact
        ' Searches only the rows already loaded. GetUpperBound(0) is -1 for no rows, 0 for one row
        ' and 1 or more for duplicates, so two matching rows throw and none returns Nothing.
        Dim Rows() As dsContacts.ContactsRow = _table.Select("ContactID = " + ContactID.ToString)
        If (Rows.GetUpperBound(0) > 0) Then
            Throw New Exception("Multiple contacts found with the same identifiers.")
        ElseIf (Rows.GetUpperBound(0) < 0) Then
            Return Nothing
        Else
            Return New Contact(Rows(0))
        End If
    End Function
    ''' <summary>
    ''' Value.ToString is placed into a DataTable.Select filter expression, so a string key gives
    ''' the text "EntityID = abc" with no quoting.
    ''' </summary>
    Public Function Find(ByVal Type As FindEnum, ByVal Value As Object) As Contact
        Dim Rows() As dsContacts.ContactsRow
        Select Case Type
            Case FindEnum.ByContactID
                Rows = _table.Select("ContactID = " + Value.ToString)
            Case FindEnum.ByEntityID
                Rows = _table.Select("EntityID = " + Value.ToString)
            Case FindEnum.PrimaryByEntityID
                ' The Primary value of Contact.ContactType is appended to the expression, so only
                ' the primary contact of that entity counts. If two such rows exist, it throws.
                Rows = _table.Select("EntityID = " + Value.ToString + " AND Type = " & Contact.ContactType.Primary)
        End Select
        If (Rows.GetUpperBound(0) > 0) Then
            Throw New Exception("Multiple contacts found with the same identifiers.")
        ElseIf (Rows.GetUpperBound(0) < 0) Then
            Return Nothing
        Else
            Return New Contact(Rows(0))
        End If
    End Function

    Public Function FindPrimary() As Contact
        Return FindPrimary(String.Empty)
    End Function
    ''' <summary>
    ''' Walks the enumerator, so an active filter limits the search. An empty EntityID matches any
    ''' entity. The first primary contact met is returned, and Nothing is returned when none is
    ''' found.
    ''' </summary>
    Public Function FindPrimary(ByVal EntityID As String) As Contact
        Dim iContact As Contact
        Using rows = GetEnumerator
            While rows.MoveNext
                iContact = rows.Current
                If (iContact.Type = Contact.ContactType.Primary AndAlso (EntityID = String.Empty OrElse iContact.EntityID = EntityID)) Then
                    Return iContact
                End If
            End While
        End Using
        Return Nothing
    End Function


    Public Function FindAlternate() As Contact
        Return FindAlternate(String.Empty)
    End Function
    ''' <summary>
    ''' Works like FindPrimary(EntityID) but matches the Alternate contact type.
    ''' </summary>
    Public Function FindAlternate(ByVal EntityID As String) As Contact
        Dim iContact As Contact
        Using rows = GetEnumerator
            While rows.MoveNext
                iContact = rows.Current
                If (iContact.Type = Contact.ContactType.Alternate AndAlso (EntityID = String.Empty OrElse iContact.EntityID = EntityID)) Then
                    Return iContact
                End If
            End While
        End Using
        Return Nothing
    End Function


#Region "BaseTable Methods"

    Protected Overrides ReadOnly Property ChildItem(ByVal index As Integer) As Object
        Get
            Return Me.Item(index)
        End Get
    End Property

    ''' <summary>
    ''' Each read builds a new Contact around the row. When a filter is active, index counts
    ''' positions in FilteredRows rather than in the whole table.
    ''' </summary>
    Public Overloads Property Item(ByVal index As Integer) As Contact
        Get
            If (Not _bFilterActive) Then
                Return New Contact(_table.Rows(index))
            Else
                Return New Contact(Me.FilteredRows(index))
            End If
        End Get
        Set(ByVal Value As Contact)
            Throw New Exception("Item Set NOT IMPLEMENTED")
        End Set
    End Property

    Public Overrides Sub Add(ByVal value As Contact)
        ' The exact type check rejects classes derived from Contact as well as other types. The
        ' wrapped DataRow itself is added to the table.
        If value.GetType Is GetType(Contact) Then
            _table.AddContactsRow(value.DataRow)
        Else
            Throw New Exception("Bad data type")
        End If
    End Sub

    Public Overrides Sub Remove(value As Object)
        ' CType throws if the value is not a Contact.
        Me.Remove(CType(value, Contact))
    End Sub

    Public Overrides Function Remove(value As Contact) As Boolean
        ' Removal is refused while filtered, which keeps it from working on a subset of rows.
        If (_bFilterActive) Then
            Throw New Exception("Remove attempted with filter active")
        End If
        ' Only the first row with a matching ContactID goes. Return follows at once, because the
        ' loop stops right after the collection changes.
        For Each Contact As dsContacts.ContactsRow In _table.Rows
            If (Contact.ContactID = value.ContactID) Then
                _table.Rows.Remove(Contact)
                Return True
            End If
        Next
        Return False
    End Function

    Public Overrides Function GetEnumerator() As System.Collections.Generic.IEnumerator(Of Contact)
        ' The unlocked enumerator ignores the filter and sort arguments. It reads the live table,
        ' or FilteredRows, on every step.
        Return New ContactEnumerator(Me._table, Me, _sCurrentFilter, _sCurrentSort)
    End Function
    Public Overrides Function GetLockedEnumerator() As System.Collections.Generic.IEnumerator(Of Contact)
        ' The locked enumerator snapshots the matching rows once, filtered and sorted, with
        ' DataViewRowState.CurrentRows. Later changes to the table do not affect it.
        Return New ContactEnumerator(Me._table, Me, _sCurrentFilter, _sCurrentSort, True)
    End Function

    ''' <summary>
    ''' Yields a new Contact for each row position. It works either from its own snapshot of rows or
    ''' from the parent list's current rows.
    ''' </summary>
    Public Class ContactEnumerator
        Implements System.Collections.Generic.IEnumerator(Of Contact)
        ''' <summary>
        ''' Starts at -1 so that the first MoveNext lands on row 0. Reset returns it to -1.
        ''' </summary>
        Private _iCurrentRow As Integer = -1
        Private _ParentList As ContactList
        ''' <summary>
        ''' Set only when the enumerator is locked. Otherwise it stays Nothing and every lookup goes
        ''' through _ParentList.
        ''' </summary>
        Private _rows As System.Collections.Generic.List(Of DataRow)
        Private _IsLocked As Boolean

        ''' <summary>
        ''' No resources are held, so Dispose does nothing. This lets the Using blocks in
        ''' FindPrimary and FindAlternate work.
        ''' </summary>
        Public Sub Dispose() Implements System.IDisposable.Dispose
            Return
        End Sub

        Public Sub New(ByVal table As dsContacts.ContactsDataTable, ByVal ParentList As ContactList, ByVal filter As String, ByVal sort As String, Optional ByVal IsLocked As Boolean = False)
            If (IsLocked) Then
                Me._rows = New System.Collections.Generic.List(Of DataRow)(table.Select(filter, sort, DataViewRowState.CurrentRows))
                Me._IsLocked = IsLocked
            End If
            Me._ParentList = ParentList
        End Sub

        ReadOnly Property Current As Contact Implements System.Collections.Generic.IEnumerator(Of Contact).Current
            Get
                If (_IsLocked) Then
                    Return New Contact(CType(_rows(_iCurrentRow), dsContacts.ContactsRow))
                Else
                    ' The filter is checked on each read, so turning filtering on or off during a
                    ' walk changes which rows later positions refer to.
                    If (_ParentList.IsFilterActive) Then
                        Return New Contact(CType(_ParentList.FilteredRows(_iCurrentRow), dsContacts.ContactsRow))
                    Else
                        Return New Contact(_ParentList._table.Rows(_iCurrentRow))
                    End If
                End If
            End Get
        End Property

        ''' <summary>
        ''' The non-generic IEnumerator.Current returns the same new Contact as the typed Current.
        ''' </summary>
        ReadOnly Property Current1 As Object Implements System.Collections.IEnumerator.Current
            Get
                Return Me.Current
            End Get
        End Property

        Public Function MoveNext() As Boolean Implements System.Collections.IEnumerator.MoveNext
            ' With 3 rows, the calls give indexes 0, 1 and 2 and return True, then index 3 is past
            ' Count - 1 and returns False. The unlocked branch reads the parent's Count on every
            ' call.
            _iCurrentRow += 1
            If (_IsLocked) Then
                If (_iCurrentRow > _rows.Count - 1) Then
                    Return False
                Else
                    Return True
                End If
            Else
                If (_iCurrentRow > _ParentList.Count - 1) Then
                    Return False
                Else
                    Return True
                End If
            End If
        End Function

        Public Sub Reset() Implements System.Collections.IEnumerator.Reset
            _iCurrentRow = -1
        End Sub
    End Class

#End Region

End Class
