' Loads bank account rows into a typed dataset and hands them out as BankAccount objects by index,
' by in-memory search and by enumeration. DBFind queues query parameters on the shared
' GlobalSettings.Database object, including a per-user restriction unless it is bypassed, and
' fills _ds. Three of its searches fall back to the trust fund account from the user options when
' nothing matches. Find, Item, Add, Remove and both enumerators then work only on the rows already
' in _table. The two list builders turn those rows into parenthesized ID lists.
Imports System.Transactions
Imports libDebitCards.Bank
Imports System.Data.Common

#Region " BankAccountList "
Public Class BankAccountList
    Inherits TableCollectionBase(Of BankAccount)

#Region "Declarations"

    ''' <summary>
    ''' Typed dataset this list owns; its BankAccounts table is cached in _table, and both are
    ''' shared with the base class in the constructor.
    ''' </summary>
    Protected _ds As clDatabase.dsBankAccounts
    Protected _table As clDatabase.dsBankAccounts.BankAccountsDataTable = Nothing
#End Region

#Region "Constructors"
    ''' <summary>
    ''' Initializes a new instance of the BankAccountList class.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        _ds = New clDatabase.dsBankAccounts
        _table = _ds.BankAccounts
        ' Sets a seed and step of -1 on the first auto-increment column of the dataset's first
        ' table, so rows created in memory get IDs -1, -2, -3 and so on. These stay apart from
        ' non-negative keys loaded from the database; Exit For stops after that one column.
        Dim col As DataColumn
        For Each col In _ds.Tables(0).Columns
            If col.AutoIncrement Then
                col.AutoIncrementSeed = -1
                col.AutoIncrementStep = -1
                Exit For
            End If
        Next
        ' Shares the same dataset and table with the base class; this must come after _ds and
        ' _table are set, or the base would hold Nothing.
        _Baseds = _ds
        Basetable = _table
    End Sub

#End Region

#Region "Enumerations"

    ''' <summary>
    ''' Selects the column that Find matches against among the rows already loaded; no database
    ''' query is made.
    ''' </summary>
    Public Enum FindEnum
        ByID = 1
        ByLedgerReference = 2
        ByAccountNumber = 3
    End Enum

    ''' <summary>
    ''' Selects the query DBFind runs; every value here has its own Case in the four-argument
    ''' DBFind.
    ''' </summary>
    Enum DBFindEnum
        ByID = 1
        All = 2
        ByAccountNumber = 3
        WithUnpostedPreorders = 4
        WithUnpostedHandheldTransactions = 5
        WithUnpostedCredits = 6
        SettlementBankAccounts = 7
    End Enum

#End Region

#Region "Factory Functions"
    ''' <summary>
    ''' Creates an account from this list's dataset; Add later casts its DataRow to a row of this
    ''' dataset's BankAccounts table.
    ''' </summary>
    Public Function NewBankAccount() As BankAccount
        Return New BankAccount(_ds)
    End Function

#End Region

#Region "User Defined Functions"
    ''' <summary>
    ''' Returns the loaded IDs as "(-1,4,7)" for IDs 4 and 7, and "(-1)" for an empty list. The
    ''' leading -1 keeps the list non-empty in the form an SQL IN clause takes.
    ''' </summary>
    Public Function BuildBankAccountIDList() As String
        Dim dp1 As BankAccount

        ' The function name doubles as the result variable, built up by concatenation across the
        ' loop.
        BuildBankAccountIDList = "(-1"
        For Each dp1 In Me
            BuildBankAccountIDList = BuildBankAccountIDList & "," & dp1.BankAccountID
        Next
        BuildBankAccountIDList = BuildBankAccountIDList & ")"
    End Function

#End Region

#Region "DB Functions"
    ''' <summary>
    ''' Convenience overload: clears loaded rows and applies the user restriction.
    ''' </summary>
    Public Function DBFind(ByVal Type As DBFindEnum, Optional ByVal Value As Object = Nothing) As Object
        Return DBFind(Type, Value, False)
    End Function
    ''' <summary>
    ''' Always clears first. No return value is assigned in this chain, so callers get Nothing and
    ''' should read the list itself.
    ''' </summary>
    Public Function DBFind(ByVal Type As DBFindEnum, ByVal Value As Object, ByVal BypassUserRestriction As Boolean) As Object
        DBFind(True, Type, Value, BypassUserRestriction)
    End Function
    ''' <summary>
    ''' ClearRecords False keeps the rows already loaded and passes the same flag on to
    ''' DBSelectQuery for every search except SettlementBankAccounts.
    ''' </summary>
    Public Function DBFind(ByVal ClearRecords As Boolean, ByVal Type As DBFindEnum, ByVal Value As Object, ByVal BypassUserRestriction As Boolean) As Object
        Dim db As clDatabase.Database = GlobalSettings.Database
        Dim da As System.Data.IDbDataAdapter = GlobalSettings.Database.TableAdapters.BankAccounts.DataAdapter

        ' Resetting the current row index goes with clearing, so a cursor never points past the
        ' emptied table.
        If ClearRecords Then
            Me.Clear()
            _iCurrentRow = 0
        End If

        ' Queued on the shared database object before the case's own parameters, so it belongs to
        ' the query issued in this call.
        AddUserRestriction(db, BypassUserRestriction)

        Select Case Type
            Case DBFindEnum.ByID
                db.DBSelectQuery(ClearRecords, _ds, da, "BankAccountID", Value, clDatabase.SearchParameter.ParamTestEnum.Equal)

            Case DBFindEnum.All
                ' BankAccountID <> 0 stands for "all rows" while still going through the same
                ' parameterised select.
                db.DBSelectQuery(ClearRecords, _ds, da, "BankAccountID", "0", clDatabase.SearchParameter.ParamTestEnum.NotEqual)

            Case DBFindEnum.ByAccountNumber
                db.DBSelectQuery(ClearRecords, _ds, da, "BankAccountNumber", Value, clDatabase.SearchParameter.ParamTestEnum.Equal)

            Case DBFindEnum.WithUnpostedPreorders
                ' Raw SQL passthrough: accounts of entities that have a preorder with IsPosted =
                ' 0.
                db.AddSelectParameter(" BankAccountID IN (SELECT BankAccountID FROM Entities where EntityID IN (SELECT OrderEntityID FROM Preorders WHERE IsPosted=0)) ", 0, clDatabase.SearchParameter.ParamTestEnum.Passthrough, clDatabase.SearchParameter.OrderCriteriaEnum.Ascending, False, 0)
                db.DBSelectQuery(ClearRecords, _ds, da)
                ' Count includes rows kept when ClearRecords is False, so the fallback runs only
                ' when the list is empty overall. The nested call goes through the two-argument
                ' overload, which clears and re-applies the user restriction even if this call
                ' bypassed it.
                If Me.Count < 1 Then
                    DBFind(DBFindEnum.ByID, GlobalSettings.UserOptions.BankAccountIDTrustFund)
                End If


            Case DBFindEnum.WithUnpostedCredits
                ' Accounts of entities with invoice lines whose QtyPendingCredit is above zero;
                ' falls back to the trust fund account like the preorder search.
                db.AddSelectParameter(" BankAccountID IN (SELECT BankAccountID FROM Entities where EntityID IN (SELECT OrderEntityID FROM InvoiceDetails WHERE QtyPendingCredit > 0)) ", 0, clDatabase.SearchParameter.ParamTestEnum.Passthrough, clDatabase.SearchParameter.OrderCriteriaEnum.Ascending, False, 0)
                db.DBSelectQuery(ClearRecords, _ds, da)
                If Me.Count < 1 Then
                    DBFind(DBFindEnum.ByID, GlobalSettings.UserOptions.BankAccountIDTrustFund)
                End If

            Case DBFindEnum.WithUnpostedHandheldTransactions
                ' Accounts of entities with unposted handheld transactions, with the same trust
                ' fund fallback.
                db.AddSelectParameter(" BankAccountID IN (SELECT BankAccountID FROM Entities where EntityID IN (SELECT EntityID FROM HandheldTransactions WHERE IsPosted=0)) ", 0, clDatabase.SearchParameter.ParamTestEnum.Passthrough, clDatabase.SearchParameter.OrderCriteriaEnum.Ascending, False, 0)
                db.DBSelectQuery(ClearRecords, _ds, da)
                If Me.Count < 1 Then
                    DBFind(DBFindEnum.ByID, GlobalSettings.UserOptions.BankAccountIDTrustFund)
                End If

            ' Joins BankAccounts to Accounts and Entities, then filters with nested groups. The
            ' filter needs Accounts.BankAccountID LIKE Value and a non-zero balance. It also needs
            ' one of two branches: the entity's primary savings account equals a non-zero Value on
            ' a resident-balance account with a Savings, SavingsSecondary or SavingsMedical key;
            ' or the entity's bank account equals a non-zero Value and the row is either a
            ' Main-key resident-balance account or a fund-balance account.
            Case DBFindEnum.SettlementBankAccounts

                db.AddJoinParameter("BankAccounts.BankAccountID", "Accounts.BankAccountID")
                db.AddJoinParameter("Accounts.EntityID", "Entities.EntityID")
                db.AddSelectParameter("Accounts.BankAccountID", Value, clDatabase.SearchParameter.ParamTestEnum.LikeString)
                db.AddSelectParameter("Accounts.Balance", 0, clDatabase.SearchParameter.ParamTestEnum.NotEqual)

                ' AddSelectGroup arguments read as group, parent group and the operator joining
                ' the group's members; each later parameter's last argument names the group it
                ' joins.
                db.AddSelectGroup(3, 0, clDatabase.SearchParameterGroup.LogicalOperationEnum.OrOperation)
                db.AddSelectGroup(4, 3, clDatabase.SearchParameterGroup.LogicalOperationEnum.AndOperation)
                db.AddSelectParameter("Entities.PrimarySavingsBankAccountID", Value, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.Ascending, False, 4)
                db.AddSelectParameter("Entities.PrimarySavingsBankAccountID", 0, clDatabase.SearchParameter.ParamTestEnum.NotEqual, clDatabase.SearchParameter.OrderCriteriaEnum.Ascending, False, 4)

                db.AddSelectGroup(6, 4, clDatabase.SearchParameterGroup.LogicalOperationEnum.AndOperation)
                db.AddSelectGroup(10, 6, clDatabase.SearchParameterGroup.LogicalOperationEnum.OrOperation)
                db.AddSelectParameter("Accounts.SubAccountKey", ResidentBalanceType.ResidentBalanceTypeEnum.Savings, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.Ascending, False, 10)
                db.AddSelectParameter("Accounts.SubAccountKey", ResidentBalanceType.ResidentBalanceTypeEnum.SavingsSecondary, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.Ascending, False, 10)
                db.AddSelectParameter("Accounts.SubAccountKey", ResidentBalanceType.ResidentBalanceTypeEnum.SavingsMedical, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.Ascending, False, 10)
                db.AddSelectParameter("Accounts.AccountNumber", AccountList.AccountType.LIAB_RESIDENT_BALANCES, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.Ascending, False, 6)

                db.AddSelectGroup(5, 3, clDatabase.SearchParameterGroup.LogicalOperationEnum.AndOperation)
                db.AddSelectParameter("Entities.BankAccountID", Value, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.Ascending, False, 5)
                db.AddSelectParameter("Entities.BankAccountID", 0, clDatabase.SearchParameter.ParamTestEnum.NotEqual, clDatabase.SearchParameter.OrderCriteriaEnum.Ascending, False, 5)

                db.AddSelectGroup(7, 5, clDatabase.SearchParameterGroup.LogicalOperationEnum.OrOperation)
                db.AddSelectGroup(8, 7, clDatabase.SearchParameterGroup.LogicalOperationEnum.AndOperation)
                db.AddSelectParameter("Accounts.SubAccountKey", ResidentBalanceType.ResidentBalanceTypeEnum.Main, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.Ascending, False, 8)
                db.AddSelectParameter("Accounts.AccountNumber", AccountList.AccountType.LIAB_RESIDENT_BALANCES, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.Ascending, False, 8)

                db.AddSelectGroup(9, 7, clDatabase.SearchParameterGroup.LogicalOperationEnum.AndOperation)
                db.AddSelectParameter("Accounts.AccountNumber", AccountList.AccountType.LIAB_FUND_BALANCE, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.Ascending, False, 9)

                ' An entity can have a different sub account key in the ledger reference but still share the main
                ' Account for Savings Secondary and Savings Medical
                ' These savings accounts should not be settled to the check the saving bank account id cannot equal the primary bank account id
                db.AddSelectParameter(" ((Accounts.BankAccountID <> Entities.BankAccountID and (Accounts.SubAccountKey = 1 OR (Entities.LedgerReference > 0 AND Entities.LedgerReference = Accounts.SubAccountKey)) ) OR (Accounts.BankAccountID  <> Entities.PrimarySavingsBankAccountID and (Accounts.SubAccountKey = 2 or Accounts.SubAccountKey = 5 OR (Entities.LedgerReference > 0 AND Entities.LedgerReference = Accounts.SubAccountKey))))", 0, clDatabase.SearchParameter.ParamTestEnum.Passthrough)
                ' Clears regardless of the ClearRecords argument, and this search has no trust
                ' fund fallback.
                db.DBSelectQuery(True, _ds, da, -1, True)

        End Select

    End Function

    ''' <summary>
    ''' Searches only _table. Value is inserted unquoted into the DataTable.Select expression, so
    ''' the match is made on its ToString text as written.
    ''' </summary>
    Public Function Find(ByVal Type As FindEnum, ByVal Value As Object) As BankAccount
        Dim dr() As clDatabase.dsBankAccounts.BankAccountsRow

        Select Case Type
            Case FindEnum.ByID
                dr = CType(_table.Select("BankAccountID = " & Value.ToString), clDatabase.dsBankAccounts.BankAccountsRow())
            Case FindEnum.ByLedgerReference
                dr = CType(_table.Select("LedgerReference = " & Value.ToString), clDatabase.dsBankAccounts.BankAccountsRow())
            Case FindEnum.ByAccountNumber
                dr = CType(_table.Select("BankAccountNumber = " & Value.ToString), clDatabase.dsBankAccounts.BankAccountsRow())
        End Select

        ' GetUpperBound is the last index: 0 means exactly one match and returns it, 1 or more
        ' means two or more matches and throws, and -1 means none and returns Nothing. A Type
        ' outside the enum leaves dr as Nothing, and this line then raises an exception.
        If dr.GetUpperBound(0) > 0 Then
            Throw New Exception("Multiple bank accounts found with the same identifier.")
        ElseIf dr.GetUpperBound(0) < 0 Then
            Return Nothing
        Else
            Return New BankAccount(dr(0))
        End If
    End Function

#End Region

#Region "Item Handling"

    ''' <summary>
    ''' Typed access for the base class, routed through the shadowed Item below.
    ''' </summary>
    Protected Overrides ReadOnly Property ChildItem(ByVal index As Integer) As Object
        Get
            Return Me.Item(index)
        End Get
    End Property

    ''' <summary>
    ''' Without a filter, the index runs over the whole table; with one, over FilteredRows. Each
    ''' read builds a new BankAccount, so two reads of the same index never return the same object.
    ''' </summary>
    Public Shadows Property Item(ByVal index As Integer) As BankAccount
        Get
            If Not _bFilterActive Then
                Return New BankAccount(_table(index))
            Else
                With Me.FilteredRows
                    Return New BankAccount(.Item(index))
                End With
            End If

        End Get
        Set(ByVal Value As BankAccount)
            ' Items are read-only through the indexer; this setter always throws.
            Throw New Exception("Item Set NOT IMPLEMENTED")
        End Set
    End Property

#End Region

#Region "Add/Remove"
    Public Overrides Sub Add(ByVal value As BankAccount)
        ' GetType Is compares exact types, so an instance of a class derived from BankAccount is
        ' rejected. A row that already belongs to another table makes AddBankAccountsRow fail.
        If value.GetType Is GetType(BankAccount) Then
            _table.AddBankAccountsRow(DirectCast(value.DataRow, clDatabase.dsBankAccounts.BankAccountsRow))
        Else
            Throw New Exception("Bad data type")
        End If
    End Sub

    ''' <summary>
    ''' Untyped entry point; anything that is not a BankAccount fails the DirectCast.
    ''' </summary>
    Public Overrides Sub Remove(ByVal value As Object)
        Me.Remove(DirectCast(value, BankAccount))
    End Sub

    ''' <summary>
    ''' Removal is refused while filtered, so positions in FilteredRows never go stale. The scan
    ''' removes only the first row with a matching ID. Rows.Remove discards the row outright rather
    ''' than marking it Deleted.
    ''' </summary>
    Public Overrides Function Remove(ByVal value As BankAccount) As Boolean
        If _bFilterActive Then
            Throw New Exception("Remove attempted with filter active")
        End If

        For Each dr As clDatabase.dsBankAccounts.BankAccountsRow In _table.Rows
            If dr.BankAccountID = value.BankAccountID Then
                ' Returning straight away matters because the Rows collection has just changed,
                ' and continuing the For Each would fail.
                _table.Rows.Remove(dr)
                Return True
            End If
        Next
        Return False
    End Function
#End Region

#Region "Enumerator"
    ''' <summary>
    ''' Gets an enumerator that can iterate through the List.
    ''' </summary>
    ''' <returns>An IEnumerator for the List.</returns>
    ''' <seealso cref="System.Collections.IEnumerator"/>
    Public Overrides Function GetEnumerator() As System.Collections.Generic.IEnumerator(Of BankAccount)
        ' Unlocked: the filter and sort passed in are ignored, and items are read live from the
        ' parent list as it changes.
        Return New BankAccountsEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, False)
    End Function

    Public Overrides Function GetLockedEnumerator() As System.Collections.Generic.IEnumerator(Of BankAccount)
        ' Locked: takes a snapshot of the filtered, sorted current rows when the enumerator is
        ' created.
        Return New BankAccountsEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, True)
    End Function
    ''' <summary>
    ''' Row position starts at -1, so MoveNext must be called before Current is read.
    ''' </summary>
    Public Class BankAccountsEnumerator
        Implements System.Collections.Generic.IEnumerator(Of BankAccount)
        Private _iCurrentRow As Integer = -1
        Private _ParentList As BankAccountList
        Private _rows As List(Of DataRow)
        Private _IsLocked As Boolean
#Region "Dispose"
        Public Sub Dispose() Implements System.IDisposable.Dispose
        End Sub
#End Region

        ''' <summary>
        ''' Only locked enumerators copy rows. Select with CurrentRows leaves out deleted rows and
        ''' applies the sort. Later adds or removes on the table do not change what a locked
        ''' enumerator walks.
        ''' </summary>
        Public Sub New(ByVal table As clDatabase.dsBankAccounts.BankAccountsDataTable, ByVal ParentList As BankAccountList, ByVal filter As String, ByVal sort As String, ByVal IsLocked As Boolean)
            If IsLocked Then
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

        ''' <summary>
        ''' Reading before the first MoveNext or after it returns False indexes out of range and
        ''' throws.
        ''' </summary>
        Public ReadOnly Property Current() As BankAccount Implements System.Collections.Generic.IEnumerator(Of BankAccount).Current
            Get
                If _IsLocked Then
                    With _rows
                        Return New BankAccount(.Item(_iCurrentRow))
                    End With
                Else
                    If _ParentList.IsFilterActive Then
                        With _ParentList.FilteredRows
                            Return New BankAccount(.Item(_iCurrentRow))
                        End With
                    Else
                        Return New BankAccount(_ParentList._table(_iCurrentRow))
                    End If
                End If
            End Get
        End Property

        ''' <summary>
        ''' Unlocked, the bound is re-read from the parent's Count on every step, so rows added or
        ''' removed during enumeration change how many items are visited.
        ''' </summary>
        Public Function MoveNext() As Boolean Implements System.Collections.IEnumerator.MoveNext
            _iCurrentRow += 1
            If _IsLocked Then
                If _iCurrentRow > _rows.Count - 1 Then Return False
            Else
                If _iCurrentRow > _ParentList.Count - 1 Then Return False
            End If
            Return True
        End Function

        ''' <summary>
        ''' Only rewinds the position; a locked enumerator keeps its original snapshot.
        ''' </summary>
        Public Sub Reset() Implements System.Collections.IEnumerator.Reset
            _iCurrentRow = -1
        End Sub
    End Class

#End Region
    ''' <summary>
    ''' Applies only when a user with a positive UserID is set and no bypass is asked for. For
    ''' UserID 12, rows pass if AllowedUserID is 12, is 0, or is a group that user 12 is assigned
    ''' to.
    ''' </summary>
    Public Sub AddUserRestriction(ByVal DB As clDatabase.Database, ByVal ByPassUserRestriction As Boolean)
        If GlobalSettings.CurrentUser IsNot Nothing AndAlso GlobalSettings.CurrentUser.UserID > 0 AndAlso Not ByPassUserRestriction Then
            DB.AddSelectParameter(" (AllowedUserID = " & GlobalSettings.CurrentUser.UserID.ToString & " OR AllowedUserID = 0 OR AllowedUserID IN (SELECT GroupID FROM UserGroupAssignments WHERE UserID = " &
                                 GlobalSettings.CurrentUser.UserID.ToString & "))", 0, clDatabase.SearchParameter.ParamTestEnum.Passthrough)
        End If
    End Sub
    ''' <summary>
    ''' Returns "(4, 7)" with ", " separators, or an empty string if nothing is loaded even after
    ''' the trust fund lookup. It has no -1 sentinel, unlike BuildBankAccountIDList.
    ''' </summary>
    Function MakeBankAccountListString() As String
        Dim pa As BankAccount
        Dim sList = ""

        If Me.Count < 1 Then
            ' The lookup clears the list and applies the user restriction, so an empty list
            ' becomes at most the trust fund account.
            DBFind(DBFindEnum.ByID, GlobalSettings.UserOptions.BankAccountIDTrustFund)
        End If

        If Not Me Is Nothing Then
            If Me.Count > 0 Then
                sList = "("
                For Each pa In Me
                    ' After "(" the length is 1, so no separator comes before the first ID: "("
                    ' then "(4" then "(4, 7".
                    If sList.Length >= 2 Then sList &= ", "
                    sList &= pa.BankAccountID
                Next
                sList &= ")"
            End If
        End If
        Return sList
    End Function
End Class


#End Region
