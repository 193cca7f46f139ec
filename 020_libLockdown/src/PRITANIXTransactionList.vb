' Holds PRITANIXTransactions rows in a typed DataSet and exposes each row as a PRITANIXTransaction
' wrapper built on demand. DBFind loads rows by composing search parameters on the shared
' GlobalSettings.Database object and then running DBSelectQuery into _ds. The date-range overload
' registers its DatePosted bounds first and then delegates, so both sets of parameters apply to
' one query. Find searches only rows already loaded, GetAccountBalance totals them, and the nested
' enumerator walks them either live by index or from a snapshot taken when it is created.
Imports clDatabase
Imports clDatabase.dsPRITANIXTransactions


Public Class PRITANIXTransactionList
    Inherits TableCollectionBase(Of PRITANIXTransaction)

    ''' <summary>
    ''' _table is the PRITANIXTransactions table of this same DataSet, so rows that DBFind loads
    ''' into _ds appear in _table and in enumeration.
    ''' </summary>
    Protected _ds As New dsPRITANIXTransactions
    Protected _table As PRITANIXTransactionsDataTable = _ds.PRITANIXTransactions

    Public Sub New()
        Throw New NotImplementedException("This feature is no longer implemented")
    End Sub

#Region "Factory Methods"
    Public Function NewPRITANIXTransaction() As PRITANIXTransaction
        Return New PRITANIXTransaction(_ds)
    End Function
#End Region

#Region "Find"
    Public Enum FindEnum
        ByTransactionID = 1
    End Enum
    ''' <summary>
    ''' Looks only at rows already in _table, not at the database; Value is concatenated into the
    ''' filter expression, so it must be a numeric TransactionID.
    ''' </summary>
    Public Overloads Function Find(ByVal Type As FindEnum, ByVal Value As Object) As PRITANIXTransaction
        Dim dr() As dsPRITANIXTransactions.PRITANIXTransactionsRow

        Select Case Type
            Case FindEnum.ByTransactionID
                dr = _table.Select("TransactionID = " & Value)
        End Select

        ' An empty match array has upper bound -1 and returns Nothing; one row has upper bound 0
        ' and is wrapped; two rows give upper bound 1 and throw.
        If dr.GetUpperBound(0) > 0 Then Throw New Exception("Multiple PRITANIXTransactions found with the same identifier.")
        If dr.GetUpperBound(0) < 0 Then Return Nothing

        Return New PRITANIXTransaction(dr(0))
    End Function
#End Region

#Region "DBFind"
    Public Enum DBFindEnum
        ByTransactionID
        ByDebitAccount
        ByCreditAccount
        ByAccount
        AllBetweenDates
        All
        ByPrimaryEntityID
        AccountMatch
        ExcludeAccountMatchSingleEntry
        PRITANIXView
    End Enum
    ''' <summary>
    ''' Select parameters accumulate on the shared Database object, and each DBSelectQuery call runs
    ''' them into _ds. ClearRecords empties the list and resets the cursor first, and most cases
    ''' also pass it on to DBSelectQuery.
    ''' </summary>
    Public Overloads Function DBFind(ByVal ClearRecords As Boolean, _
        ByVal Type As DBFindEnum, ByVal Value As Object) As Object
        Dim SQL As clDatabase.Database = Globals.GlobalSettings.Database
        Dim da As IDbDataAdapter

        If ClearRecords = True Then
            Me.Clear()
            _iCurrentRow = 0
        End If

        Select Case Type
            ' Joins each transaction to its primary entity so results order by entity name, then
            ' by posting date; TransactionID >= 0 keeps every row with a non-negative ID.
            Case DBFindEnum.AllBetweenDates
                SQL.AddJoinParameter("PRITANIXTransactions.PrimaryEntityID", "Entities.EntityID")
                SQL.AddSelectParameter("Entities.Name", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, 0)
                SQL.AddSelectParameter("DatePosted", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, 0)
                SQL.AddSelectParameter("TransactionID", 0, SearchParameter.ParamTestEnum.GreaterThanOrEqual, SearchParameter.OrderCriteriaEnum.None, False, 0)
                ' A non-blank Value is an account list tested with InList, grouped under OR so a
                ' transaction qualifies when either its credit or its debit account is in the
                ' list; a blank Value adds no account test.
                If CStr(Value).Trim.Length > 0 Then
                    SQL.AddSelectGroup(1, 0, SearchParameterGroup.LogicalOperationEnum.OrOperation)
                    SQL.AddSelectParameter("CreditAccount", Value, SearchParameter.ParamTestEnum.InList, SearchParameter.OrderCriteriaEnum.None, False, 1)
                    SQL.AddSelectParameter("DebitAccount", Value, SearchParameter.ParamTestEnum.InList, SearchParameter.OrderCriteriaEnum.None, False, 1)
                End If

                ' Passes True here whatever ClearRecords was.
                SQL.DBSelectQuery(True, _ds, da)

            Case DBFindEnum.ByTransactionID
                SQL.DBSelectQuery(ClearRecords, _ds, da, "TransactionID", Value, SearchParameter.ParamTestEnum.Equal)
            Case DBFindEnum.ByDebitAccount
                SQL.DBSelectQuery(ClearRecords, _ds, da, "DebitAccount", Value, SearchParameter.ParamTestEnum.Equal)
            Case DBFindEnum.ByCreditAccount
                SQL.DBSelectQuery(ClearRecords, _ds, da, "CreditAccount", Value, SearchParameter.ParamTestEnum.Equal)
            Case DBFindEnum.ByAccount
                ' Group 1 joins the two account tests with OR, so a transaction matches when the
                ' account is on either side; the trailing 1 on each parameter puts it in that
                ' group, while 0 is the top level.
                SQL.AddSelectGroup(1, 0, SearchParameterGroup.LogicalOperationEnum.OrOperation)
                SQL.AddSelectParameter("DebitAccount", Value, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 1)
                SQL.AddSelectParameter("CreditAccount", Value, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 1)
                SQL.DBSelectQuery(ClearRecords, _ds, da)

            Case DBFindEnum.All
                'Get List of all PRITANIXTransactions
                SQL.AddSelectParameter("TransactionID", 0, SearchParameter.ParamTestEnum.GreaterThan, SearchParameter.OrderCriteriaEnum.None, False, 0)
                SQL.DBSelectQuery(ClearRecords, _ds, da)
            Case DBFindEnum.ByPrimaryEntityID
                SQL.AddSelectParameter("PrimaryEntityID", Value, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                SQL.DBSelectQuery(ClearRecords, _ds, da)
            Case DBFindEnum.AccountMatch
                ' Value is a LIKE pattern matched against either account.
                SQL.AddSelectGroup(1, 0, SearchParameterGroup.LogicalOperationEnum.OrOperation)
                SQL.AddSelectParameter("DebitAccount", Value, SearchParameter.ParamTestEnum.LikeString, SearchParameter.OrderCriteriaEnum.None, False, 1)
                SQL.AddSelectParameter("CreditAccount", Value, SearchParameter.ParamTestEnum.LikeString, SearchParameter.OrderCriteriaEnum.None, False, 1)
                SQL.AddSelectParameter("DatePosted", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, 0)
                SQL.DBSelectQuery(ClearRecords, _ds, da)
            Case DBFindEnum.ExcludeAccountMatchSingleEntry
                ' The single entries (one account missing), which no account pattern matches.
                SQL.AddSelectParameter(" DebitAccount IS NULL OR DebitAccount = '' OR CreditAccount IS NULL OR CreditAccount = ''", 0, SearchParameter.ParamTestEnum.Passthrough, SearchParameter.OrderCriteriaEnum.None, False, 0)
                SQL.DBSelectQuery(ClearRecords, _ds, da)
            Case DBFindEnum.PRITANIXView
                ' Every entry of the period; Value is unused.
                SQL.AddSelectParameter("TransactionID", 0, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, 0)
                SQL.DBSelectQuery(ClearRecords, _ds, da)
        End Select

    End Function
    ''' <summary>
    ''' Both bounds are inclusive: a row posted exactly at EndDate is included, one a second later
    ''' is not. ClearRecords clears here and again inside the delegated call.
    ''' </summary>
    Public Overloads Function DBFind(ByVal ClearRecords As Boolean, ByVal type As DBFindEnum, ByVal value As Object, ByVal StartDate As DateTime, ByVal EndDate As DateTime) As Object
        Dim SQL As clDatabase.Database = Globals.GlobalSettings.Database
        Dim da As IDbDataAdapter

        If ClearRecords = True Then
            Me.Clear()
            _iCurrentRow = 0
        End If

        SQL.AddSelectParameter("DatePosted", StartDate, clDatabase.SearchParameter.ParamTestEnum.GreaterThanOrEqual, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 0)
        SQL.AddSelectParameter("DatePosted", EndDate, clDatabase.SearchParameter.ParamTestEnum.LessThanOrEqual, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 0)
        Me.DBFind(ClearRecords, type, value)

    End Function
#End Region

#Region "Proprietary Methods"
    ''' <summary>
    ''' Totals every row the enumerator yields, honouring an active filter: debits add WriteAmount
    ''' and credits subtract it. For example, a debit of 500 and a credit of 200 on the same account
    ''' give 300, and a transaction naming the account on both sides nets to 0.
    ''' </summary>
    Public Function GetAccountBalance(ByVal Account As String) As Integer
        Dim nBalance As Integer
        Dim Trans As PRITANIXTransaction

        For Each Trans In Me
            If Trans.DebitAccount = Account Then nBalance = nBalance + Trans.WriteAmount
            If Trans.CreditAccount = Account Then nBalance = nBalance - Trans.WriteAmount
        Next

        Return nBalance
    End Function
#End Region

    Protected Overrides ReadOnly Property ChildItem(ByVal index As Integer) As Object
        Get
            Return Item(index)
        End Get
    End Property

    ''' <summary>
    ''' Each read builds a fresh wrapper, from FilteredRows when a filter is active and from _table
    ''' otherwise, so the index is into whichever of the two is in force; assigning through Item
    ''' throws.
    ''' </summary>
    Public Property Item(ByVal index As Integer) As PRITANIXTransaction
        Get
            If Not _bFilterActive Then
                Return New PRITANIXTransaction(_table(index))
            Else
                Return New PRITANIXTransaction(FilteredRows(index))
            End If
        End Get
        Set(ByVal Value As PRITANIXTransaction)
            Throw New Exception("Item Set NOT IMPLEMENTED")
        End Set
    End Property

    Public Overrides Sub Add(ByVal value As PRITANIXTransaction)

        ' The exact-type test rejects subclasses of PRITANIXTransaction as well as other types;
        ' the wrapper's own DataRow is what goes into _table.
        If value.GetType Is GetType(PRITANIXTransaction) = True Then
            _table.AddPRITANIXTransactionsRow(value.DataRow)
        Else
            Throw New Exception("Bad data type")
        End If

    End Sub

    Public Overrides Sub Remove(ByVal value As Object)
        Remove(CType(value, PRITANIXTransaction))
    End Sub

    Public Overrides Function Remove(ByVal value As PRITANIXTransaction) As Boolean
        Throw New NotImplementedException()
    End Function

    Public Overrides Function GetEnumerator() As System.Collections.Generic.IEnumerator(Of PRITANIXTransaction)
        ' The unlocked enumerator reads _table or FilteredRows live at each step, so rows added or
        ' removed during a For Each shift what it returns.
        Return New PRITANIXTransactionEnumerator(Me._table, Me, _sCurrentFilter, _sCurrentSort, False, DataViewRowState.CurrentRows)
    End Function

    Public Overrides Function GetLockedEnumerator() As System.Collections.Generic.IEnumerator(Of PRITANIXTransaction)
        ' The locked enumerator copies the rows matching the current filter and sort when it is
        ' created, so later table changes do not affect the iteration.
        Return New PRITANIXTransactionEnumerator(Me._table, Me, _sCurrentFilter, _sCurrentSort, True, DataViewRowState.CurrentRows)
    End Function

    Public Function GetLockedEnumeratorView(ByVal View As DataViewRowState) As IEnumerator
        ' Same snapshot, but taking rows in the given DataViewRowState, such as Deleted or Added
        ' rows, instead of the current ones.
        Return New PRITANIXTransactionEnumerator(Me._table, Me, _sCurrentFilter, _sCurrentSort, True, View)
    End Function

    Public Class PRITANIXTransactionEnumerator
        Implements IEnumerator(Of PRITANIXTransaction)

        ' Enumerators are positioned before the first element 
        ' until the first MoveNext() call. 
        Private _iCurrentRow As Integer = -1
        Private _ParentList As PRITANIXTransactionList
        Private _rows As List(Of DataRow)
        Private _IsLocked As Boolean
        Public Sub Dispose() Implements System.IDisposable.Dispose
        End Sub

        ''' <summary>
        ''' Only a locked enumerator uses filter, sort and View; an unlocked one ignores them and
        ''' follows the parent's IsFilterActive and FilteredRows, without sorting.
        ''' </summary>
        Public Sub New(ByVal table As PRITANIXTransactionsDataTable, ByVal ParentList As PRITANIXTransactionList, ByVal filter As String, ByVal sort As String, ByVal IsLocked As Boolean, ByVal View As DataViewRowState)
            If IsLocked Then
                Me._rows = New List(Of DataRow)(table.Select(filter, sort, View))
                Me._IsLocked = IsLocked
            End If

            Me._ParentList = ParentList
        End Sub

        ReadOnly Property Current() As PRITANIXTransaction Implements _
        System.Collections.Generic.IEnumerator(Of PRITANIXTransaction).Current
            Get
                ' The index is zero-based once MoveNext has run; reading Current before the first
                ' MoveNext uses index -1 and fails.
                If _IsLocked Then
                    Return New PRITANIXTransaction(CType(_rows.Item(_iCurrentRow), PRITANIXTransactionsRow))
                Else
                    If _ParentList.IsFilterActive Then
                        Return New PRITANIXTransaction(CType(_ParentList.FilteredRows.Item(_iCurrentRow), PRITANIXTransactionsRow))
                    Else
                        Return New PRITANIXTransaction(_ParentList._table.Item(_iCurrentRow))
                    End If
                End If
            End Get
        End Property

        Private ReadOnly Property IEnumerator_Current() As Object Implements _
            System.Collections.IEnumerator.Current
            Get
                Return Me.Current
            End Get
        End Property

        Function MoveNext() As Boolean Implements _
            System.Collections.IEnumerator.MoveNext

            _iCurrentRow += 1
            If _IsLocked Then
                If _iCurrentRow > _rows.Count - 1 Then Return False
            Else
                ' The parent's Count is read again on every step, so the end of iteration follows
                ' the list's size at that moment.
                If _iCurrentRow > _ParentList.Count - 1 Then Return False
            End If

            Return True
        End Function

        Sub Reset() Implements System.Collections.IEnumerator.Reset
            _iCurrentRow = -1
        End Sub

    End Class
End Class
