''' <summary>
''' Keeps kiosk transaction rows in a typed dataset and hands them out as KioskTransaction wrapper
''' objects. DBFind builds a database query from search parameters and loads the matching rows into
''' that dataset. Find then searches only the loaded rows, and Item and the enumerators wrap rows on
''' demand. The constructor changes the table's auto-increment key, so new rows made in this list
''' get negative keys. Add and Remove change the table directly.
''' </summary>
Public Class KioskTransactionList

    Inherits TableCollectionBase(Of KioskTransaction)

    Protected _ds As New clDatabase.dsKioskTransactions
    Protected _table As clDatabase.dsKioskTransactions.KioskTransactionsDataTable = _ds.KioskTransactions

    Public Sub New()
        Dim dc As DataColumn

        ' Only the first auto-increment column is changed. With a seed and step of -1, rows
        ' created in memory get keys -1, -2, -3 and so on, which stay apart from the non-negative
        ' IDs loaded from the database.
        For Each dc In _ds.Tables(0).Columns
            If dc.AutoIncrement Then
                dc.AutoIncrementSeed = -1
                dc.AutoIncrementStep = -1
                Exit For
            End If
        Next
        ' Giving the base class the same dataset and table means both levels share one row store.
        MyBase._Baseds = _ds
        MyBase.Basetable = _table
    End Sub

    Public Function NewKioskTransaction() As KioskTransaction
        Return New KioskTransaction(_ds)
    End Function

#Region "Database Options"

    Public Enum DBFindEnum As Integer
        ByID = 1
        All = 2
        ByType = 3
        AllUnpostedComplete = 4
        AllUnposted = 5
        AllExportableUnexported = 6
        AllPhoneTransactions = 7
        AllExportableBratevio = 8
        ByGUID = 9
        AllUnpostedByEntityID = 10
        PendingATMTransactions = 11
        ''' <summary>
        ''' NotPosted has no explicit value, so it takes the next one, 12.
        ''' </summary>
        NotPosted
    End Enum

    ''' <summary>
    ''' Some cases pass a single column test straight to DBSelectQuery. The others first queue tests
    ''' with AddSelectParameter, whose last argument names the group the test joins, and then call
    ''' DBSelectQuery without a column. Value is read only by ByID, ByType, AllUnpostedByEntityID,
    ''' NotPosted and ByGUID.
    ''' </summary>
    Public Function DBFind(ByVal ClearRecords As Boolean, ByVal Type As DBFindEnum, ByVal Value As Object) As Object
        Dim db As clDatabase.Database = GlobalSettings.Database
        Dim da As IDbDataAdapter = GlobalSettings.Database.TableAdapters.KioskTransactions.DataAdapter

        ' When ClearRecords is set, the list is emptied and its cursor reset before loading.
        ' Either way, the flag is also passed on to DBSelectQuery.
        If ClearRecords Then
            Clear()
            _iCurrentRow = 0
        End If

        Select Case Type

            Case DBFindEnum.ByID
                db.DBSelectQuery(ClearRecords, _ds, da, "KioskTransactionID", Value, clDatabase.SearchParameter.ParamTestEnum.Equal)

            Case DBFindEnum.All
                ' All is written as KioskTransactionID >= 0, which takes in every stored row with
                ' a non-negative ID.
                db.DBSelectQuery(ClearRecords, _ds, da, "KioskTransactionID", 0, clDatabase.SearchParameter.ParamTestEnum.GreaterThanOrEqual)

            Case DBFindEnum.ByType
                db.DBSelectQuery(ClearRecords, _ds, da, "Type", Value, clDatabase.SearchParameter.ParamTestEnum.Equal)

            Case DBFindEnum.AllUnpostedComplete
                ' Both tests go to group 0, which selects rows that are unposted and also
                ' complete.
                db.AddSelectParameter("IsPosted", 0, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 0)
                db.AddSelectParameter("IsComplete", 1, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 0)
                db.DBSelectQuery(ClearRecords, _ds, da)

            Case DBFindEnum.AllUnposted
                db.AddSelectParameter("IsPosted", 0, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 0)
                db.DBSelectQuery(ClearRecords, _ds, da)

            Case DBFindEnum.AllUnpostedByEntityID
                db.AddSelectParameter("IsPosted", 0, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 0)
                db.AddSelectParameter("EntityID", Value, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 0)
                db.DBSelectQuery(ClearRecords, _ds, da)

            Case DBFindEnum.NotPosted
                ' Unposted transactions of the kiosk whose ATM code is in Value.
                db.AddSelectParameter("IsPosted", 0, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 0)
                db.AddSelectParameter("ATMCode", Value, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 0)
                db.DBSelectQuery(ClearRecords, _ds, da)

            Case DBFindEnum.AllExportableUnexported

                ' Group 1 is declared with an OR operation under group 0. The four TransactionType
                ' tests placed in group 1 therefore match any of the phone deposit types, while
                ' the IsExported test in group 0 must also hold.
                db.AddSelectGroup(1, 0, clDatabase.SearchParameterGroup.LogicalOperationEnum.OrOperation)
                db.AddSelectParameter("TransactionType", KioskTransaction.TransactionType.CashPhoneDeposit, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 1)
                db.AddSelectParameter("TransactionType", KioskTransaction.TransactionType.CreditCardPhoneDeposit, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 1)
                db.AddSelectParameter("TransactionType", KioskTransaction.TransactionType.CashPhoneDebitDeposit, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 1)
                db.AddSelectParameter("TransactionType", KioskTransaction.TransactionType.CreditPhoneDebitDeposit, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 1)

                db.AddSelectParameter("IsExported", "0", clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 0)

                db.DBSelectQuery(ClearRecords, _ds, da)

            Case DBFindEnum.AllPhoneTransactions

                ' This uses the same four-way OR group as AllExportableUnexported but has no
                ' IsExported test, so phone transactions that were already exported are returned
                ' too.
                db.AddSelectGroup(1, 0, clDatabase.SearchParameterGroup.LogicalOperationEnum.OrOperation)
                db.AddSelectParameter("TransactionType", KioskTransaction.TransactionType.CashPhoneDeposit, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 1)
                db.AddSelectParameter("TransactionType", KioskTransaction.TransactionType.CreditCardPhoneDeposit, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 1)
                db.AddSelectParameter("TransactionType", KioskTransaction.TransactionType.CashPhoneDebitDeposit, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 1)
                db.AddSelectParameter("TransactionType", KioskTransaction.TransactionType.CreditPhoneDebitDeposit, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 1)

                db.DBSelectQuery(ClearRecords, _ds, da)

            Case DBFindEnum.AllExportableBratevio

                db.AddSelectParameter("IsExported", "0", clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 0)
                db.AddSelectParameter("TransactionType", KioskTransaction.TransactionType.CashDeposit, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 1)
                db.AddSelectParameter("TransactionType", KioskTransaction.TransactionType.GiftCardCCPurchase, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 1)

                db.DBSelectQuery(ClearRecords, _ds, da)

            Case DBFindEnum.ByGUID
                db.DBSelectQuery(ClearRecords, _ds, da, "GUID", Value, clDatabase.SearchParameter.ParamTestEnum.Equal)

            Case DBFindEnum.PendingATMTransactions

                ' Group 1 (OR) sits under group 0, and group 2 (AND) sits under group 1. The
                ' filter reads: IsPosted = 0 AND TransactionType LIKE the credit card pattern AND
                ' (IsComplete = 1 OR (IsComplete = 0 AND DatePosted within the last ten minutes)).
                ' An incomplete row stamped five minutes ago matches; one stamped fifteen minutes
                ' ago does not.
                db.AddSelectGroup(1, 0, clDatabase.SearchParameterGroup.LogicalOperationEnum.OrOperation)
                db.AddSelectGroup(2, 1, clDatabase.SearchParameterGroup.LogicalOperationEnum.AndOperation)
                db.AddSelectParameter("IsComplete", 0, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 2)
                db.AddSelectParameter("DatePosted", DateNow().AddMinutes(-10), clDatabase.SearchParameter.ParamTestEnum.GreaterThan, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 2)
                db.AddSelectParameter("IsComplete", 1, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 1)
                db.AddSelectParameter("IsPosted", 0, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 0)
                db.AddSelectParameter("TransactionType", KioskTransaction.GetCreditCardTransTypeString(), clDatabase.SearchParameter.ParamTestEnum.LikeString, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 0)

                db.DBSelectQuery(ClearRecords, _ds, da)

        End Select
    End Function

#End Region


#Region "  Finds  "

    Public Enum FindEnum As Integer
        ByID = 1
        ByGUID = 2
    End Enum

    ''' <summary>
    ''' Uses DataTable.Select on rows already in memory and never queries the database. It returns
    ''' Nothing when no row matches, a new wrapper when exactly one matches, and throws when more
    ''' than one matches.
    ''' </summary>
    Public Function Find(ByVal Type As FindEnum, ByVal Value As Object) As KioskTransaction
        Dim rows() As clDatabase.dsKioskTransactions.KioskTransactionsRow

        Select Case Type
            Case FindEnum.ByID
                rows = CType(_table.Select("KioskTransactionID = " & Value), clDatabase.dsKioskTransactions.KioskTransactionsRow())
            Case FindEnum.ByGUID
                ' The GUID is trimmed and put in single quotes because the filter compares it as a
                ' string. Trim is called late-bound, so Value must be a string.
                rows = CType(_table.Select("GUID = '" & Value.trim & "'"), clDatabase.dsKioskTransactions.KioskTransactionsRow())
        End Select

        ' GetUpperBound(0) is -1 for an empty array, 0 for one row, and 1 or more when there are
        ' duplicates.
        If rows.GetUpperBound(0) > 0 Then
            Throw New Exception("Multiple KioskTransactions found with the same identifier.")
        ElseIf rows.GetUpperBound(0) < 0 Then
            Return Nothing
        Else
            Return New KioskTransaction(rows(0))
        End If
    End Function

#End Region

#Region "  ChildEnumerator   "

    Protected Overrides ReadOnly Property ChildItem(ByVal index As Integer) As Object
        Get
            Return Item(index)
        End Get
    End Property

    ''' <summary>
    ''' With no filter active this indexes the whole table; otherwise it indexes FilteredRows, so
    ''' the same index can name different rows. Each read builds a new KioskTransaction.
    ''' </summary>
    Default Public Overloads Property Item(ByVal index As Integer) As KioskTransaction
        Get
            If _bFilterActive = False Then
                Return New KioskTransaction(_table(index))
            Else
                Return New KioskTransaction(FilteredRows(index))
            End If
        End Get
        Set(ByVal Value As KioskTransaction)
            Throw New System.Exception("Item Set NOT IMPLEMENTED")
        End Set
    End Property

    Public Overrides Sub Add(ByVal value As KioskTransaction)
        ' The check demands the exact type, so an instance of a class derived from
        ' KioskTransaction is rejected too.
        If value.GetType Is GetType(KioskTransaction) Then
            _table.AddKioskTransactionsRow(CType(value.DataRow, clDatabase.dsKioskTransactions.KioskTransactionsRow))
        Else
            Throw New Exception("Bad data type")
        End If
    End Sub

    Public Overrides Sub Remove(ByVal value As Object)
        Remove(CType(value, KioskTransaction))
    End Sub

    ''' <summary>
    ''' Matches by KioskTransactionID and removes only the first matching row. If nothing matches,
    ''' the function returns its default value, False. Rows.Remove takes the row out of the table
    ''' outright instead of marking it Deleted.
    ''' </summary>
    Public Overrides Function Remove(ByVal value As KioskTransaction) As Boolean
        If _bFilterActive Then
            Throw New Exception("Remove attempted with filter active")
        End If

        Dim row As clDatabase.dsKioskTransactions.KioskTransactionsRow

        For Each row In _table.Rows
            If row.KioskTransactionID = value.KioskTransactionID Then
                _table.Rows.Remove(row)
                Remove = True
                ' The loop must end here, because going on enumerating a collection that has just
                ' changed raises an exception.
                Exit For
            End If
        Next
    End Function

    Public Overrides Function GetEnumerator() As System.Collections.Generic.IEnumerator(Of KioskTransaction)
        Return New KioskTransactionEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, False, DataViewRowState.CurrentRows)
    End Function

    Public Overrides Function GetLockedEnumerator() As System.Collections.Generic.IEnumerator(Of KioskTransaction)
        Return New KioskTransactionEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, True, DataViewRowState.CurrentRows)
    End Function

    ''' <summary>
    ''' View chooses which row states go into the snapshot, such as Deleted or ModifiedCurrent,
    ''' instead of only CurrentRows.
    ''' </summary>
    Public Function GetLockedEnumeratorView(ByVal View As DataViewRowState) As System.Collections.IEnumerator
        Return New KioskTransactionEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, True, View)
    End Function

    ''' <summary>
    ''' The position starts at -1, before the first row, so Current can be read only after MoveNext
    ''' has returned True.
    ''' </summary>
    Public Class KioskTransactionEnumerator : Implements System.Collections.Generic.IEnumerator(Of KioskTransaction)
        Private _iCurrentRow As Integer = -1
        Private _ParentList As KioskTransactionList
        Private _rows As List(Of DataRow)
        Private _IsLocked As Boolean

        Public Sub Dispose() Implements System.IDisposable.Dispose
            ' Ignored
        End Sub

        Public Sub New(ByVal table As clDatabase.dsKioskTransactions.KioskTransactionsDataTable, ByVal ParentList As KioskTransactionList, ByVal filter As String, ByVal sort As String, ByVal IsLocked As Boolean, ByVal View As DataViewRowState)
            _ParentList = ParentList
            If IsLocked Then
                ' A locked enumerator copies the rows matching filter, sort and View right away,
                ' so later table changes do not shift its positions. An unlocked one ignores these
                ' arguments and reads the parent list at each step.
                _rows = New List(Of DataRow)(table.Select(filter, sort, View))
                _IsLocked = IsLocked
            End If
        End Sub

        ReadOnly Property Current() As KioskTransaction Implements System.Collections.Generic.IEnumerator(Of KioskTransaction).Current
            Get
                Dim row As clDatabase.dsKioskTransactions.KioskTransactionsRow

                If _IsLocked Then
                    row = CType(_rows(_iCurrentRow), clDatabase.dsKioskTransactions.KioskTransactionsRow)
                    Return New KioskTransaction(row)

                Else
                    ' An unlocked read follows the parent's filter state at the moment Current is
                    ' read, not the state when enumeration began.
                    If _ParentList.IsFilterActive Then
                        Return New KioskTransaction(CType(_ParentList.FilteredRows(_iCurrentRow), clDatabase.dsKioskTransactions.KioskTransactionsRow))
                    Else
                        row = _ParentList._table(_iCurrentRow)
                        Return New KioskTransaction(row)
                    End If
                End If

            End Get
        End Property
        Private ReadOnly Property System_Collections_IEnumerator_Current() As Object Implements System.Collections.IEnumerator.Current
            Get
                Return Current
            End Get
        End Property

        Public Function MoveNext() As Boolean Implements System.Collections.IEnumerator.MoveNext
            _iCurrentRow += 1

            If _IsLocked Then
                ' With a snapshot of three rows, the first three calls return True and the fourth
                ' returns False.
                If _iCurrentRow > _rows.Count - 1 Then Return False
            Else
                ' The parent's Count is checked on every call, so rows added or removed during
                ' enumeration change where it stops.
                If _iCurrentRow > _ParentList.Count - 1 Then Return False
            End If

            Return True
        End Function

        Public Sub Reset() Implements System.Collections.IEnumerator.Reset
            _iCurrentRow = -1
        End Sub
    End Class
#End Region


End Class
