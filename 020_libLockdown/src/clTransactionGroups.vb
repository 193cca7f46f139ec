''' <summary>
''' Wraps one row of the TransactionGroups table as an object with checked properties, and uses such
''' a group as a stash that holds transactions by writing the group's TransactionGroupID into each
''' transaction's StashID. A group either gets a fresh row with default values added to a dataset,
''' or adopts a row that already exists. Every property reads and writes that row, and _Baserow
''' gives TableBase the same row, so its DBNew and DBUpdate save it through the adapter named in
''' DBSave. StashTransactions saves the group with DBNew before it copies TransactionGroupID into
''' each transaction. TransactionGroupList loads rows into its own dataset through DBFind, DBFind2
''' and DBFind3, searches them in memory with Find, and hands out a new TransactionGroup wrapper for
''' each row read through Item or its enumerator.
''' </summary>
Public Class TransactionGroup
    Inherits libLockdown.TableBase
    ''' <summary>
    ''' The typed row behind every property; each constructor also stores it in _Baserow so the base
    ''' class acts on this same row.
    ''' </summary>
    Protected _row As clDatabase.dsTransactionGroups.TransactionGroupsRow

#Region "constructor"

    ''' <summary>
    ''' Builds a group over a new dataset made only for it, so the row is not part of any
    ''' TransactionGroupList.
    ''' </summary>
    Public Sub New()
        ' Every constructor does its row setup between TableBase's NewPrep and NewPost.
        MyBase.NewPrep()

        Dim ds As New clDatabase.dsTransactionGroups

        Me.NewData(ds)

        MyBase.NewPost()

    End Sub

    ''' <summary>
    ''' Adopts an existing row as it is, with no defaults written; TransactionGroupList uses this
    ''' for rows it has loaded or found.
    ''' </summary>
    Public Sub New(ByRef row As clDatabase.dsTransactionGroups.TransactionGroupsRow)
        MyBase.NewPrep()

        _row = row
        _Baserow = _row

        MyBase.NewPost()

    End Sub

    ''' <summary>
    ''' Adds a new default row to the caller's dataset, so the group belongs to that dataset's
    ''' table; NewTransactionGroups passes the list's own dataset here.
    ''' </summary>
    Public Sub New(ByRef ds As clDatabase.dsTransactionGroups)
        MyBase.NewPrep()

        NewData(ds)

        MyBase.NewPost()

    End Sub

    ''' <summary>
    ''' Makes a row from the table, fills each column while the row is still detached, then attaches
    ''' it. Defaults: ID 0, current local time, user 0, Type 0 (Types.None), drawer 0, active.
    ''' </summary>
    Public Sub NewData(ByRef ds As clDatabase.dsTransactionGroups)
        _row = ds.TransactionGroups.NewTransactionGroupsRow
        _Baserow = _row

        _row.TransactionGroupID = 0
        _row.DateCreated = System.DateTime.Now
        _row.UserID = 0
        _row.Type = 0
        _row.CashDrawerID = 0
        _row.IsActive = True

        ' Once attached the row is no longer Detached, so TransactionGroupList.Add imports a copy
        ' of it unless it already belongs to that list's table.
        ds.TransactionGroups.AddTransactionGroupsRow(_row)
    End Sub

#End Region

#Region "properties"

    Public Property TransactionGroupID() As Integer
        Get
            Return _row.TransactionGroupID
        End Get
        Set(ByVal Value As Integer)
            ' The ID setters accept zero and up and throw ArgumentException below that; for
            ' example UserID = 0 is stored, UserID = -1 throws.
            If Value >= 0 Then
                _row.TransactionGroupID = Value
            Else
                Throw New ArgumentException("TransactionGroupID cannot be negative.")
            End If
        End Set
    End Property

    Public Property UserID() As Integer
        Get
            Return _row.UserID
        End Get
        Set(ByVal Value As Integer)
            If Value >= 0 Then
                _row.UserID = Value
            Else
                Throw New ArgumentException("UserID cannot be negative.")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Values stored in the integer Type column: StashTransactions writes Stash (1), and new rows
    ''' start as None (0).
    ''' </summary>
    Public Enum Types
        None = 0
        Stash = 1
    End Enum

    ''' <summary>
    ''' Exposed as Integer rather than Types, so any non-negative number is accepted, not just the
    ''' enum members.
    ''' </summary>
    Public Property Type() As Integer
        Get
            Return _row.Type
        End Get
        Set(ByVal Value As Integer)
            If Value >= 0 Then
                _row.Type = Value
            Else
                Throw New ArgumentException("Type cannot be negative.")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Any DateTime is stored without a check; StashTransactionsUT uses this to give a group a
    ''' creation time chosen by the caller.
    ''' </summary>
    Public Property DateCreated() As DateTime
        Get
            Return _row.DateCreated
        End Get
        Set(ByVal Value As DateTime)
            _row.DateCreated = Value
        End Set
    End Property

    Public Property CashDrawerID() As Integer
        Get
            Return _row.CashDrawerID
        End Get
        Set(ByVal Value As Integer)
            If Value >= 0 Then
                _row.CashDrawerID = Value
            Else
                Throw New ArgumentException("CashDrawerID cannot be negative.")
            End If
        End Set
    End Property


    ''' <summary>
    ''' False closes a stash; the ...AndActive searches in TransactionGroupList load only rows whose
    ''' IsActive matches "1".
    ''' </summary>
    Public Property IsActive() As Boolean
        Get
            Return _row.IsActive
        End Get
        Set(ByVal Value As Boolean)
            _row.IsActive = Value
        End Set
    End Property


#End Region


#Region "public methods"

    ''' <summary>
    ''' Stashes on behalf of the current global user; if that user's ID is 0 the three-argument
    ''' overload throws.
    ''' </summary>
    Public Sub StashTransactions(ByVal Transactions As libLockdown.TransactionList, ByVal CashDrawerID As Integer)
        StashTransactions(Transactions, CashDrawerID, CInt(Globals.GlobalSettings.CurrentUser.UserID))
    End Sub

    ''' <summary>
    ''' Turns this object into a new stash for one cash drawer and points matching transactions at
    ''' it. The order matters: the properties are set, the group is saved with DBNew, and only then
    ''' is TransactionGroupID copied into each transaction's StashID.
    ''' </summary>
    Public Sub StashTransactions(ByVal Transactions As libLockdown.TransactionList, ByVal CashDrawerID As Integer, ByVal StashUserID As Integer)
        Try
            Dim tg As New TransactionGroup
            Me.DateCreated = DateTime.Now
            ' User 0 is rejected here because the UserID setter would accept it; a negative ID is
            ' rejected by the setter instead.
            If StashUserID = 0 Then
                Throw New ArgumentException("Missing UserID")
            Else
                Me.UserID = StashUserID
            End If
            Me.Type = Types.Stash
            Me.CashDrawerID = CashDrawerID
            Me.DBNew()

            ' Only the given drawer's transactions are tagged, and money-count errors and their
            ' voids are skipped; for drawer 3, a sale on drawer 3 is tagged, but a sale on drawer
            ' 4 or a MoneyCountError on drawer 3 is not. Each transaction is saved on its own, so
            ' a failure part way through leaves the earlier ones stashed.
            For Each t As Transaction In Transactions
                If t.CashDrawerID = CashDrawerID AndAlso t.Type <> Transaction.TransactionType.MoneyCountError AndAlso t.Type <> Transaction.TransactionType.MoneyCountErrorVoid Then
                    t.StashID = Me.TransactionGroupID
                    t.DBUpdate()
                End If
            Next



        Catch ex As Exception
            ' Only the message is carried into the new exception; the original type and inner
            ' exception are not kept. The methods below catch and rethrow in the same way.
            Throw New Exception(ex.Message)

        End Try

    End Sub

    ''' <summary>
    ''' Works like StashTransactions, but takes the creation time from the caller and always uses
    ''' the current global user, with no check for user 0.
    ''' </summary>
    Public Sub StashTransactionsUT(ByVal Transactions As libLockdown.TransactionList, ByVal CashDrawerID As Integer, ByVal DateCreated As DateTime)
        Try
            Dim tg As New TransactionGroup
            Me.DateCreated = DateCreated
            Me.UserID = Globals.GlobalSettings.CurrentUser.UserID
            Me.Type = Types.Stash
            Me.CashDrawerID = CashDrawerID
            Me.DBNew()

            For Each t As Transaction In Transactions
                If t.CashDrawerID = CashDrawerID AndAlso t.Type <> Transaction.TransactionType.MoneyCountError AndAlso t.Type <> Transaction.TransactionType.MoneyCountErrorVoid Then
                    t.StashID = Me.TransactionGroupID
                    t.DBUpdate()
                End If
            Next

        Catch ex As Exception
            Throw New Exception(ex.Message)

        End Try

    End Sub

    ''' <summary>
    ''' Closes this stash first (IsActive False, saved), then sets StashID to 0 on each transaction
    ''' of the given drawer; unlike stashing, this does not skip money-count error types.
    ''' </summary>
    Public Sub UnstashTransactions(ByVal Transactions As libLockdown.TransactionList, ByVal CashDrawerID As Integer)
        Try
            Me.IsActive = False
            Me.DBUpdate()

            For Each t As Transaction In Transactions
                If t.CashDrawerID = CashDrawerID Then
                    t.StashID = 0
                    t.DBUpdate()
                End If
            Next
        Catch ex As Exception
            Throw New Exception(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Closes the stash without touching any transaction, so transactions whose StashID holds this
    ''' group's ID keep it.
    ''' </summary>
    Public Sub SetStashInactive()
        Try
            Me.IsActive = False
            Me.DBUpdate()
        Catch ex As Exception
            Throw New Exception(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Shared, so only a group ID is needed, not a loaded group. Only a transaction with a
    ''' MoneyCountID of zero or below is stashed; one with MoneyCountID 5, for example, is left
    ''' unchanged and not saved.
    ''' </summary>
    Public Shared Sub AddTransactionToStash(ByVal TransactionGroupID As Integer, ByVal Transaction As Transaction)
        Try
            If Transaction.MoneyCountID <= 0 Then
                Transaction.StashID = TransactionGroupID
                Transaction.DBUpdate()
            End If
        Catch ex As Exception
            Throw New Exception(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' StashID 0 is the value this class writes for a transaction that is in no stash.
    ''' </summary>
    Public Shared Sub RemoveTransactionFromStash(ByVal Transaction As Transaction)
        Try
            Transaction.StashID = 0
            Transaction.DBUpdate()
        Catch ex As Exception
            Throw New Exception(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same effect as AddTransactionToStash: StashID is overwritten, so a transaction already in
    ''' another stash moves to this one.
    ''' </summary>
    Public Shared Sub MoveTransactionToStash(ByVal TransactionGroupID As Integer, ByVal Transaction As Transaction)
        Try
            If Transaction.MoneyCountID <= 0 Then
                Transaction.StashID = TransactionGroupID
                Transaction.DBUpdate()
            End If
        Catch ex As Exception
            Throw New Exception(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' For a transaction with no child: the void it produces goes into the same stash as the
    ''' original.
    ''' </summary>
    Public Shared Function VoidTransactionInStash(ByVal Transaction As Transaction, ByVal Comment As String) As Long
        Return VoidTransactionInStash(Transaction, Nothing, Comment)
    End Function

    ''' <summary>
    ''' Returns the ID that Transaction.Void gives; a failure is rethrown rather than returned. The
    ''' new void transaction is loaded by that ID. With no child it joins the original's stash; with
    ''' a child, the AddVoid transaction whose parent is the new void joins the child's stash
    ''' instead.
    ''' </summary>
    Public Shared Function VoidTransactionInStash(ByVal Transaction As Transaction, ByVal ChildTransaction As Transaction, ByVal Comment As String) As Long
        Dim lVoidTransactionID As Long = -1
        Try
            Dim tlNewTrans As New TransactionList
            lVoidTransactionID = Transaction.Void(Nothing, Comment)
            tlNewTrans.DBFind(True, tlNewTrans.DBFindEnum.TransactionByID, lVoidTransactionID)
            ' If the new ID finds no transaction, nothing is stashed, but the ID is still
            ' returned.
            If tlNewTrans.Count > 0 Then

                Dim NewTransaction As Transaction = tlNewTrans(0)
                If ChildTransaction Is Nothing Then
                    AddTransactionToStash(Transaction.StashID, NewTransaction)
                Else
                    Dim tlChildAdd As New TransactionList
                    ' Loads the transactions whose parent is the new void, then takes the one of
                    ' type AddVoid; if there is none, the child's stash is left as it is.
                    tlChildAdd.DBFind(True, tlChildAdd.DBFindEnum.TransactionByParentTransactionID, tlNewTrans(0).TransactionID)
                    Dim ChildAddVoid As Transaction = tlChildAdd.FindByFindType(tlChildAdd.FindTypeEnum.TransactionType, Transaction.TransactionType.AddVoid)
                    If Not ChildAddVoid Is Nothing Then
                        AddTransactionToStash(ChildTransaction.StashID, ChildAddVoid)
                    End If

                End If


            End If




        Catch ex As Exception
            Throw New Exception(ex.Message)
        End Try

        Return lVoidTransactionID

    End Function


#End Region

#Region "protected methods"
    ''' <summary>
    ''' Gives TableBase the adapter used to write this class's rows: the TransactionGroups data
    ''' adapter of the global database.
    ''' </summary>
    Protected Overrides Sub DBSave(ByRef rows() As System.Data.DataRow)
        DBSaveHandler(Globals.GlobalSettings.Database.TableAdapters.TransactionGroups.DataAdapter, rows)
    End Sub
#End Region

End Class

''' <summary>
''' Keeps its rows in its own dataset; each read wraps a row in a new TransactionGroup, so two reads
''' of the same index give different objects over the same row.
''' </summary>
Public Class TransactionGroupList
    Inherits libLockdown.TableCollectionBase(Of TransactionGroup)
    Protected _ds As New clDatabase.dsTransactionGroups
    Protected _table As clDatabase.dsTransactionGroups.TransactionGroupsDataTable = _ds.TransactionGroups

#Region "constructor"

    Public Sub New()

        ' Makes the first auto-increment column found count down from -1 (-1, -2, -3 ...) for rows
        ' added locally; any later auto-increment columns are left as they are.
        For Each col As DataColumn In _ds.Tables(0).Columns
            If col.AutoIncrement = True Then
                col.AutoIncrementSeed = -1
                col.AutoIncrementStep = -1
                Exit For
            End If
        Next

        ' The base collection is given this same dataset and table, so its members act on the rows
        ' loaded here.
        Me._Baseds = _ds
        MyBase.Basetable = _table

    End Sub

#End Region

#Region "methods"

    ''' <summary>
    ''' The new group's row goes straight into this list's dataset, so it is part of the list at
    ''' once.
    ''' </summary>
    Public Function NewTransactionGroups() As TransactionGroup
        Return New TransactionGroup(_ds)
    End Function

    Public Enum DBFindEnum
        ByTransactionGroupID = 1
        ByUserID = 2
        ByType = 3
        ByCashDrawerID = 4
        ByTypeAndActive = 5
        ByTypeCashDrawerIDAndActive = 6
        ByTypeNOTTransactionGroupIDAndActive = 7
        ByTypeCashDrawerIDNOTTransactionGroupIDAndActive = 8
        ByTypeCashDrawerID = 9
        ByTypeCashDrawerIDDateCreatedAndActive = 10
    End Enum

    ''' <summary>
    ''' Empties the list and resets the row cursor, then loads matching rows. Single-column searches
    ''' pass the column and value straight to DBSelectQuery; the combined case first registers each
    ''' condition with AddSelectParameter, then runs DBSelectQuery with no column. Enum values
    ''' handled only by DBFind2 or DBFind3 leave the list empty here.
    ''' </summary>
    Public Function DBFind(ByVal Type As DBFindEnum, ByVal Value As Object) As Object
        Dim db As clDatabase.Database = Globals.GlobalSettings.Database
        Dim adp As System.Data.IDbDataAdapter = Globals.GlobalSettings.Database.TableAdapters.TransactionGroups.DataAdapter
        MyBase.Clear()
        Me._iCurrentRow = 0

        Select Case Type
            Case DBFindEnum.ByTransactionGroupID
                db.DBSelectQuery(True, _ds, adp, "TransactionGroupID", Value)

            Case DBFindEnum.ByUserID
                db.DBSelectQuery(True, _ds, adp, "UserID", Value)

            Case DBFindEnum.ByType
                db.DBSelectQuery(True, _ds, adp, "Type", Value)

            Case DBFindEnum.ByCashDrawerID
                db.DBSelectQuery(True, _ds, adp, "CashDrawerID", Value)

            Case DBFindEnum.ByTypeAndActive
                db.AddSelectParameter("Type", Value)
                ' The flag is matched against the string "1", so only active groups load.
                db.AddSelectParameter("IsActive", "1")
                db.DBSelectQuery(True, _ds, adp)

        End Select

    End Function

    ''' <summary>
    ''' Two-value searches: Value is always the Type, and Value2 is the drawer or a group ID to
    ''' exclude; for example ByTypeNOTTransactionGroupIDAndActive with (1, 7) loads the active
    ''' stashes other than group 7. Other enum values leave the list empty.
    ''' </summary>
    Public Function DBFind2(ByVal Type As DBFindEnum, ByVal Value As Object, ByVal Value2 As Object) As Object
        Dim db As clDatabase.Database = Globals.GlobalSettings.Database
        Dim adp As System.Data.IDbDataAdapter = Globals.GlobalSettings.Database.TableAdapters.TransactionGroups.DataAdapter
        MyBase.Clear()
        Me._iCurrentRow = 0

        Select Case Type
            Case DBFindEnum.ByTypeCashDrawerIDAndActive
                db.AddSelectParameter("Type", Value)
                db.AddSelectParameter("CashDrawerID", Value2)
                db.AddSelectParameter("IsActive", "1")
                db.DBSelectQuery(True, _ds, adp)

            Case DBFindEnum.ByTypeNOTTransactionGroupIDAndActive
                db.AddSelectParameter("Type", Value)
                db.AddSelectParameter("TransactionGroupID", Value2, clDatabase.SearchParameter.ParamTestEnum.NotEqual)
                db.AddSelectParameter("IsActive", "1")
                db.DBSelectQuery(True, _ds, adp)

            Case DBFindEnum.ByTypeCashDrawerID
                db.AddSelectParameter("Type", Value)
                db.AddSelectParameter("CashDrawerID", Value2)
                db.DBSelectQuery(True, _ds, adp)

        End Select

    End Function

    ''' <summary>
    ''' Three-value searches: Type, then drawer, then either a group ID to exclude or a DateCreated
    ''' that must match.
    ''' </summary>
    Public Function DBFind3(ByVal Type As DBFindEnum, ByVal Value As Object, ByVal Value2 As Object, ByVal Value3 As Object) As Object
        Dim db As clDatabase.Database = Globals.GlobalSettings.Database
        Dim adp As System.Data.IDbDataAdapter = Globals.GlobalSettings.Database.TableAdapters.TransactionGroups.DataAdapter
        MyBase.Clear()
        Me._iCurrentRow = 0

        Select Case Type
            Case DBFindEnum.ByTypeCashDrawerIDNOTTransactionGroupIDAndActive
                db.AddSelectParameter("Type", Value)
                db.AddSelectParameter("CashDrawerID", Value2)
                db.AddSelectParameter("IsActive", "1")
                db.AddSelectParameter("TransactionGroupID", Value3, clDatabase.SearchParameter.ParamTestEnum.NotEqual)
                db.DBSelectQuery(True, _ds, adp)

            Case DBFindEnum.ByTypeCashDrawerIDDateCreatedAndActive
                db.AddSelectParameter("Type", Value)
                db.AddSelectParameter("CashDrawerID", Value2)
                db.AddSelectParameter("IsActive", "1")
                db.AddSelectParameter("DateCreated", Value3)
                db.DBSelectQuery(True, _ds, adp)

        End Select

    End Function

    Public Enum DBDeleteEnum
        ByTransactionGroupID = 1
        ByUserID = 2
        ByType = 3
        ByCashDrawerID = 4
    End Enum

    Public Enum FindEnum
        ByTransactionGroupID = 1
        ByUserID = 2
        ByType = 3
        ByCashDrawerID = 4
    End Enum

    ''' <summary>
    ''' Searches only rows already in _table, not the database. One match gives a new wrapper, no
    ''' match gives Nothing, and two or more throw; for example Find(ByUserID, 4) with two rows for
    ''' user 4 throws.
    ''' </summary>
    Public Function Find(ByVal Type As FindEnum, ByVal Value As Object) As TransactionGroup
        Dim rows() As clDatabase.dsTransactionGroups.TransactionGroupsRow
        Select Case Type
            Case FindEnum.ByTransactionGroupID
                rows = _table.Select("TransactionGroupID = " & Value.ToString)

            Case FindEnum.ByUserID
                rows = _table.Select("UserID = " & Value.ToString)

            Case FindEnum.ByType
                rows = _table.Select("Type = " & Value)

            Case FindEnum.ByCashDrawerID
                rows = _table.Select("CashDrawerID = " & Value)

        End Select

        ' GetUpperBound(0) is the row count minus one: 0 for one row, -1 for none.
        If rows.GetUpperBound(0) > 0 Then
            Throw New Exception("Multiple Transaction Groups found with the same identifier.")
        ElseIf rows.GetUpperBound(0) < 0 Then
            Return Nothing
        Else
            Return New TransactionGroup(rows(0))
        End If

    End Function

    ''' <summary>
    ''' Lets the base collection get an item by index, as Object, through Item.
    ''' </summary>
    Protected Overrides ReadOnly Property ChildItem(ByVal index As Integer) As Object
        Get
            Return Item(index)
        End Get
    End Property

    ''' <summary>
    ''' Reads from the filtered rows when a filter is active, otherwise by position in the table;
    ''' each read returns a new wrapper. Setting an item always throws.
    ''' </summary>
    Public Shadows Property Item(ByVal index As Integer) As TransactionGroup
        Get
            If _bFilterActive = False Then
                Return New TransactionGroup(_table.Item(index))
            Else
                Return New TransactionGroup(Me.FilteredRows(index))
            End If
        End Get
        Set(ByVal Value As TransactionGroup)
            Throw New Exception("Item Set NOT IMPLEMENTED")
        End Set
    End Property

    Public Overrides Sub Add(ByVal value As TransactionGroup)
        ' Only an exact TransactionGroup passes, and subclasses are rejected. A row of another
        ' table is copied in; a row of this list's table is already in it.
        If value.GetType Is GetType(libLockdown.TransactionGroup) Then
            If value.DataRow.RowState = DataRowState.Detached Then
                _table.AddTransactionGroupsRow(CType(value.DataRow, clDatabase.dsTransactionGroups.TransactionGroupsRow))
            ElseIf value.DataRow.Table IsNot _table Then
                _table.ImportRow(value.DataRow)
            End If
        Else
            Throw New Exception("Bad data type")
        End If
    End Sub

    Public Overrides Sub Remove(ByVal value As Object)
        Remove(CType(value, TransactionGroup))
    End Sub

    ''' <summary>
    ''' Matches on TransactionGroupID, not on the object, and removes only the first matching row.
    ''' It refuses to run while a filter is active. Rows.Remove takes the row out of the table
    ''' entirely rather than marking it Deleted.
    ''' </summary>
    Public Overrides Function Remove(ByVal value As TransactionGroup) As Boolean
        If _bFilterActive = True Then
            Throw New Exception("Remove attempted with filter active")
        Else
            For Each row As clDatabase.dsTransactionGroups.TransactionGroupsRow In _table.Rows
                If row.TransactionGroupID = value.TransactionGroupID Then
                    _table.Rows.Remove(row)
                    Return True
                End If
            Next
        End If
    End Function

    ''' <summary>
    ''' Unlocked enumerator: reads the live list at each step.
    ''' </summary>
    Public Overrides Function GetEnumerator() As System.Collections.Generic.IEnumerator(Of TransactionGroup)
        Return New TransactionGroupsEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, False, System.Data.DataViewRowState.CurrentRows)
    End Function

    ''' <summary>
    ''' Locked enumerator: copies the rows that match the current filter and sort when it is
    ''' created, so later changes to the list don't change what it returns.
    ''' </summary>
    Public Overrides Function GetLockedEnumerator() As System.Collections.Generic.IEnumerator(Of TransactionGroup)
        Return New TransactionGroupsEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, True, System.Data.DataViewRowState.CurrentRows)
    End Function

    ''' <summary>
    ''' Like the locked enumerator, but the caller picks which row states to include, for example
    ''' DataViewRowState.Deleted.
    ''' </summary>
    Public Function GetLockedEnumeratorView(ByVal [View] As System.Data.DataViewRowState) As System.Collections.IEnumerator
        Return New TransactionGroupsEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, True, [View])
    End Function

    ''' <summary>
    ''' Walks either a snapshot of rows (locked) or the parent list itself (unlocked); each read of
    ''' Current builds a new TransactionGroup.
    ''' </summary>
    Public Class TransactionGroupsEnumerator
        Implements System.Collections.Generic.IEnumerator(Of TransactionGroup)
        ''' <summary>
        ''' Starts at -1 so that the first MoveNext moves to row 0.
        ''' </summary>
        Dim _iCurrentRow As Integer = -1
        Dim _ParentList As TransactionGroupList
        Dim _rows As List(Of DataRow)
        Dim _IsLocked As Boolean

        Public Sub Dispose() Implements System.Collections.Generic.IEnumerator(Of TransactionGroup).Dispose

        End Sub

        Public Sub New(ByVal table As clDatabase.dsTransactionGroups.TransactionGroupsDataTable, ByVal ParentList As TransactionGroupList, ByVal filter As String, ByVal sort As String, ByVal IsLocked As Boolean, ByVal View As DataViewRowState)

            ' Only a locked enumerator takes a snapshot; an unlocked one ignores filter, sort and
            ' View and follows the parent's own filter state instead.
            If IsLocked = True Then
                _rows = New List(Of DataRow)(table.Select(filter, sort, View))
                _IsLocked = IsLocked
            End If
            _ParentList = ParentList
        End Sub

        Private ReadOnly Property ICurrent() As Object Implements System.Collections.IEnumerator.Current
            Get
                Return Me.Current
            End Get
        End Property

        Public ReadOnly Property Current() As TransactionGroup Implements System.Collections.Generic.IEnumerator(Of TransactionGroup).Current
            Get
                If _IsLocked = True Then
                    With CType(_rows(_iCurrentRow), clDatabase.dsTransactionGroups.TransactionGroupsRow)

                        Return New TransactionGroup(CType(_rows(_iCurrentRow), clDatabase.dsTransactionGroups.TransactionGroupsRow))
                    End With
                Else
                    ' Unlocked: uses the parent's filtered rows while a filter is active,
                    ' otherwise the table row at that index.
                    If _ParentList.IsFilterActive Then
                        With CType(_ParentList.FilteredRows(_iCurrentRow), clDatabase.dsTransactionGroups.TransactionGroupsRow)
                            Return New TransactionGroup(CType(_ParentList.FilteredRows(_iCurrentRow), clDatabase.dsTransactionGroups.TransactionGroupsRow))
                        End With
                    Else
                        With _ParentList._table
                            Return New TransactionGroup(_ParentList._table(_iCurrentRow))
                        End With
                    End If
                End If
            End Get
        End Property

        ''' <summary>
        ''' Moves forward first, then compares against the last valid index: the snapshot size when
        ''' locked, otherwise the parent's Count. With 2 rows, three calls return True, True, False.
        ''' </summary>
        Public Function MoveNext() As Boolean Implements System.Collections.Generic.IEnumerator(Of TransactionGroup).MoveNext
            _iCurrentRow += 1
            If _IsLocked Then
                If _iCurrentRow > _rows.Count - 1 Then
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

        ''' <summary>
        ''' A locked enumerator keeps its snapshot, so after Reset it goes over the same rows again.
        ''' </summary>
        Public Sub Reset() Implements System.Collections.Generic.IEnumerator(Of TransactionGroup).Reset
            _iCurrentRow = -1
        End Sub

    End Class
#End Region


End Class
