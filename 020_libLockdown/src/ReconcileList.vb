''' <summary>
''' Keeps reconcile records in a typed DataSet table and exposes them as a collection of Reconcile
''' wrapper objects. The constructor sets up the table's auto-increment column and hands the dataset
''' and table to the base class, which supplies the filter, sort and count state used elsewhere.
''' DBFind clears the collection and refills the table through the shared database object, with
''' query parameters chosen by DBFindEnum. Find, Item and the enumerators then read rows from that
''' same table and wrap each one in a new Reconcile; enumeration walks either the live rows or a
''' snapshot taken when the enumerator is created.
''' </summary>
Public Class ReconcileList
    Inherits TableCollectionBase(Of Reconcile)
    Protected _ds As clDatabase.dsReconciles
    Protected _table As clDatabase.dsReconciles.ReconcilesDataTable
    Public Sub New()
        Dim mycol As DataColumn
        _ds = New clDatabase.dsReconciles
        _table = _ds.Reconciles
        For Each mycol In _ds.Tables(0).Columns
            If mycol.AutoIncrement Then
                ' A negative seed and step give rows added locally the keys -1, -2, -3 and so on,
                ' which stay apart from the positive keys the database assigns; only the first
                ' auto-increment column found is changed.
                mycol.AutoIncrementSeed = -1
                mycol.AutoIncrementStep = -1
                Exit For
            End If
        Next


        ' The base class works on these same objects, so filtering and clearing done there affect
        ' the rows this class reads.
        MyBase._Baseds = _ds
        MyBase.Basetable = _table
    End Sub

    Public Function NewReconcile() As Reconcile
        ' The new Reconcile is built against this dataset and is not in the table until it is
        ' passed to Add.
        Return New Reconcile(_ds)
    End Function


    Public Function DBFind(ByVal Type As DBFindEnum, ByVal Value As Object, ByVal BankAccountID As Integer) As Object
        Dim db As clDatabase.Database = GlobalSettings.Database
        Dim da As IDbDataAdapter = GlobalSettings.Database.TableAdapters.Reconciles.DataAdapter
        ' Clearing before the query means each search replaces earlier results instead of adding
        ' to them, and the row cursor restarts at zero.
        MyBase.Clear()
        _iCurrentRow = 0
        Select Case Type
            Case DBFindEnum.ByID
                db.DBSelectQuery(True, _ds, da, "ReconcileID", Value)

            Case DBFindEnum.All
                ' Limits the search to the accounts in the bank account list string, while the
                ' ReconcileID greater than 0 test on the next line matches every stored record.
                db.AddSelectParameter("BankAccountID", GlobalSettings.BankAccounts.MakeBankAccountListString, clDatabase.SearchParameter.ParamTestEnum.InList)
                db.DBSelectQuery(True, _ds, da, "ReconcileID", "0", clDatabase.SearchParameter.ParamTestEnum.GreaterThan)
            Case DBFindEnum.AllByBankAccountID
                db.AddSelectParameter("BankAccountID", BankAccountID)
                db.DBSelectQuery(True, _ds, da, "ReconcileID", "0", clDatabase.SearchParameter.ParamTestEnum.GreaterThan)

            Case DBFindEnum.PriorTo
                db.AddSelectParameter("BankAccountID", BankAccountID)
                ' Picks statements strictly before the given date for one account, newest first,
                ' so the first row returned is the closest earlier statement.
                db.AddSelectParameter("StatementDate", Value, clDatabase.SearchParameter.ParamTestEnum.LessThan, clDatabase.SearchParameter.OrderCriteriaEnum.Descending)
                db.DBSelectQuery(False, _ds, da)

            Case DBFindEnum.ByStatementDate
                db.AddSelectParameter("BankAccountID", BankAccountID)
                db.AddSelectParameter("StatementDate", Value, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.Descending)
                db.DBSelectQuery(False, _ds, da)

            Case DBFindEnum.AfterDate
                db.AddSelectParameter("BankAccountID", BankAccountID)
                ' The mirror of PriorTo: statements strictly after the date, oldest first, so the
                ' nearest later statement comes first.
                db.AddSelectParameter("StatementDate", Value, clDatabase.SearchParameter.ParamTestEnum.GreaterThan, clDatabase.SearchParameter.OrderCriteriaEnum.Ascending)
                db.DBSelectQuery(False, _ds, da)

        End Select
    End Function

    Public Function Find(ByVal ReconcileID As Long) As Reconcile
        Dim rows() As clDatabase.dsReconciles.ReconcilesRow
        ' Builds a filter such as "ReconcileID = 42" and casts the returned DataRow array to the
        ' typed row array.
        rows = CType(_table.Select("ReconcileID = " & ReconcileID.ToString), clDatabase.dsReconciles.ReconcilesRow())
        ' GetUpperBound is -1 for no match, 0 for one match and 1 or more for duplicates, which
        ' are treated as an error.
        If rows.GetUpperBound(0) > 0 Then
            Throw New Exception("Multiple reconciles found with the same identifiers.")
        ElseIf rows.GetUpperBound(0) < 0 Then
            Return Nothing
        Else
            Return New Reconcile(rows(0))
        End If
    End Function

    Protected Overrides ReadOnly Property ChildItem(ByVal index As Integer) As Object
        Get
            Return Item(index)
        End Get
    End Property

    Public Shadows Property Item(ByVal index As Integer) As Reconcile
        Get
            Dim r As clDatabase.dsReconciles.ReconcilesRow
            ' Without a filter the index addresses the table directly; with a filter it addresses
            ' the base class's FilteredRows list.
            If Not _bFilterActive Then
                r = _table.Item(index)
                Return New Reconcile(r)
            Else
                With FilteredRows
                    r = DirectCast(FilteredRows(index), clDatabase.dsReconciles.ReconcilesRow)
                    Item = New Reconcile(r)
                    .Item(index) = r
                End With
            End If
        End Get
        Set(ByVal Value As Reconcile)
            Throw New Exception("Item Set NOT IMPLEMENTED")
        End Set
    End Property

    Public Overrides Sub Add(ByVal value As Reconcile)
        ' The exact type check refuses subclasses of Reconcile as well as other types, and only
        ' the wrapped DataRow is stored.
        If value.GetType Is GetType(Reconcile) Then
            _table.AddReconcilesRow(value.DataRow)
        Else
            Throw New Exception("Bad data type")
        End If
    End Sub

    Public Overrides Sub Remove(ByVal value As Object)

        Me.Remove(DirectCast(value, Reconcile))
    End Sub

    Public Overrides Function Remove(ByVal value As Reconcile) As Boolean
        ' Removing is refused while a filter is active, so indexes into the filtered rows cannot
        ' go stale.
        If _bFilterActive Then Throw New Exception("Remove attempted with filter active")
        Dim r As clDatabase.dsReconciles.ReconcilesRow
        ' Matching is by ReconcileID. The loop stops after the first removal, so it never keeps
        ' enumerating a row collection that has just changed; the result stays False when no row
        ' matches.
        For Each r In _table.Rows
            If r.ReconcileID = value.ReconcileID Then
                _table.Rows.Remove(r)
                Remove = True
                Exit For
            End If
        Next
    End Function

    Public Overrides Function GetEnumerator() As System.Collections.Generic.IEnumerator(Of Reconcile)
        ' An unlocked enumerator reads the list's live rows by index, so changes made during
        ' iteration show up in it.
        Return New ReconcilesEnumerator(_table, Me, Me._sCurrentFilter, Me._sCurrentSort, False)
    End Function


    Public Overrides Function GetLockedEnumerator() As System.Collections.Generic.IEnumerator(Of Reconcile)
        ' A locked enumerator copies the rows matching the current filter and sort when it is
        ' created, so later table changes do not shift its positions.
        Return New ReconcilesEnumerator(_table, Me, Me._sCurrentFilter, Me._sCurrentSort, True)
    End Function


    Public Class ReconcilesEnumerator
        Implements System.Collections.Generic.IEnumerator(Of Reconcile)
        Private _iCurrentRow As Integer = -1
        Private _ParentList As ReconcileList
        Private _rows As List(Of DataRow)
        Private _IsLocked As Boolean
        Public Sub Dispose() Implements System.IDisposable.Dispose

        End Sub
        Public Sub New(ByVal table As clDatabase.dsReconciles.ReconcilesDataTable, ByVal ParentList As ReconcileList, ByVal filter As String, ByVal sort As String, ByVal IsLocked As Boolean)
            If IsLocked Then
                ' Only locked enumerators take this snapshot; the unlocked path never touches
                ' _rows.
                _rows = New List(Of DataRow)(table.Select(filter, sort, DataViewRowState.CurrentRows))
                _IsLocked = IsLocked
            End If
            _ParentList = ParentList
        End Sub


        Private ReadOnly Property System_Collections_IEnumerator_Current() As Object Implements System.Collections.IEnumerator.Current
            Get
                Return Current
            End Get
        End Property

        Public ReadOnly Property Current() As Reconcile Implements System.Collections.Generic.IEnumerator(Of Reconcile).Current
            Get
                Dim r As clDatabase.dsReconciles.ReconcilesRow
                If _IsLocked Then
                    With _rows
                        r = DirectCast(.Item(_iCurrentRow), clDatabase.dsReconciles.ReconcilesRow)
                        Current = New Reconcile(r)
                        .Item(_iCurrentRow) = r
                    End With
                Else
                    ' The unlocked path checks the parent's filter on every read, so it follows
                    ' whatever filter is active at that moment.
                    If _ParentList.IsFilterActive Then
                        With _ParentList.FilteredRows
                            r = DirectCast(_ParentList.FilteredRows(Me._iCurrentRow), clDatabase.dsReconciles.ReconcilesRow)
                            Current = New Reconcile(r)
                            .Item(_iCurrentRow) = r
                        End With
                    Else
                        r = _ParentList._table.Item(_iCurrentRow)
                        Current = New Reconcile(r)
                    End If
                End If

            End Get
        End Property


        Public Function MoveNext() As Boolean Implements System.Collections.IEnumerator.MoveNext
            ' The index starts at -1, so the first call moves to row 0; for example, with 3 rows
            ' the calls return True, True, True and then False.
            _iCurrentRow += 1
            If _IsLocked Then
                If _iCurrentRow > _rows.Count - 1 Then
                    Return False
                Else
                    Return True
                End If
            Else
                ' The unlocked bound comes from the parent's Count when each call is made, so the
                ' end moves if rows are added or removed while iterating.
                If _iCurrentRow > _ParentList.Count - 1 Then
                    Return False
                Else
                    Return True
                End If
            End If
        End Function

        Public Sub Reset() Implements System.Collections.IEnumerator.Reset
            ' Going back to -1 lets the next MoveNext start again at the first row; a locked
            ' enumerator keeps its original snapshot.
            _iCurrentRow = -1
        End Sub

    End Class

    Public Enum DBFindEnum
        ByID = 1
        All = 2
        PriorTo = 3
        ByStatementDate = 4
        AfterDate = 5
        AllByBankAccountID = 6
    End Enum
End Class
