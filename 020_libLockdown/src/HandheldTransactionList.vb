' Keeps handheld transaction rows in one private typed dataset and hands them out as
' HandheldTransaction wrappers created on each access, so edits through a wrapper land in this
' list's table. Rows arrive from DBFind queries, which clear the table first, or from
' NewHandheldTransaction and Add; indexed assignment and removal are refused. CreatePreorders
' walks the loaded rows inside a database transaction and turns each unposted, not fully paid line
' into a preorder. Enumeration either reads the live list or a snapshot taken when the enumerator
' is created.
Imports System.Collections
Imports clDatabase.SearchParameter

Public Class HandheldTransactionList
    Inherits TableCollectionBase(Of HandheldTransaction)

#Region "Strict Base Stuff"

    ''' <summary>
    ''' Created with the list and never replaced, so every wrapper handed out points into this one
    ''' table.
    ''' </summary>
    Protected _ds As New clDatabase.dsHandheldTransactions
    Protected _table As clDatabase.dsHandheldTransactions.HandheldTransactionsDataTable = _ds.HandheldTransactions

    ''' <summary>
    ''' Only the first auto-increment column is changed. A seed and step of -1 make locally added
    ''' rows take -1, -2, -3 and so on instead of counting upward.
    ''' </summary>
    Public Sub New()
        For Each column As DataColumn In _ds.Tables(0).Columns
            If column.AutoIncrement Then
                column.AutoIncrementSeed = -1
                column.AutoIncrementStep = -1
                Exit For
            End If
        Next
        MyBase._Baseds = _ds
        MyBase.Basetable = _table
    End Sub

#End Region

#Region "New"

    ''' <summary>
    ''' The wrapper's constructor adds its row to _ds at once, so the new transaction is already in
    ''' the list without calling Add.
    ''' </summary>
    Public Function NewHandheldTransaction() As HandheldTransaction
        Return New HandheldTransaction(_ds)
    End Function

#End Region

#Region "DBFind"

    Public Enum DBFindEnum As Integer
        All = 1
        ByID
        EntityUnposted
        AllUnposted
        DistinctOrders
    End Enum
    ''' <summary>
    ''' Clears loaded rows and resets the position first, so results replace the list's contents
    ''' rather than adding to them. Criteria queued with AddSelectParameter on the shared database
    ''' object come before DBSelectQuery, which lets the date overload queue its range and then
    ''' delegate here.
    ''' </summary>
    Public Function DBFind(ByVal Type As DBFindEnum, ByVal Value As Object) As Object
        Dim db As clDatabase.Database = GlobalSettings.Database
        Dim da As IDbDataAdapter = GlobalSettings.Database.TableAdapters.HandheldTransactions.DataAdapter

        Clear()
        _iCurrentRow = 0

        Select Case Type
            Case DBFindEnum.All
                ' All selects every row whose ProductID is not zero.
                db.DBSelectQuery(True, _ds, da, "ProductID", "0", ParamTestEnum.NotEqual)
            Case DBFindEnum.ByID
                db.DBSelectQuery(True, _ds, da, "HandheldLineID", Value, ParamTestEnum.Equal)
            Case DBFindEnum.EntityUnposted
                db.AddSelectParameter("IsPosted", "0", ParamTestEnum.Equal, OrderCriteriaEnum.None, False, 0)
                db.DBSelectQuery(True, _ds, da, "EntityID", Value, ParamTestEnum.Equal)
            Case DBFindEnum.AllUnposted
                db.AddSelectParameter("IsPosted", "0", ParamTestEnum.Equal, OrderCriteriaEnum.None, False, 0)
                ' AllUnposted ignores Value and uses EntityID >= 0 as the main condition alongside
                ' the unposted filter.
                db.DBSelectQuery(True, _ds, da, "EntityID", 0, ParamTestEnum.GreaterThanOrEqual)
            Case DBFindEnum.DistinctOrders

        End Select


    End Function

    ''' <summary>
    ''' Queues a DateSold range that is inclusive at both ends and ordered newest first. For
    ''' example, a start and end of the same midnight match only rows stamped at exactly that
    ''' midnight.
    ''' </summary>
    Public Function DBFind(ByVal Type As DBFindEnum, ByVal Value As Object, ByVal StartDate As Date, ByVal EndDate As Date) As Object
        Dim db As clDatabase.Database = GlobalSettings.Database
        Dim da As IDbDataAdapter = GlobalSettings.Database.TableAdapters.HandheldTransactions.DataAdapter

        db.AddSelectParameter("DateSold", EndDate, ParamTestEnum.LessThanOrequal, OrderCriteriaEnum.Descending, False, 0)
        db.AddSelectParameter("DateSold", StartDate, ParamTestEnum.GreaterThanOrEqual, OrderCriteriaEnum.None, False, 0)

        DBFind(Type, Value)

    End Function

    Public Enum DBCountEnum As Integer
        AllUnposted = 0
    End Enum
    ''' <summary>
    ''' Shared, so it counts unposted rows in the database without loading them into any list.
    ''' </summary>
    Public Shared Function DBCount(ByVal Type As DBCountEnum, ByVal Value1 As Object) As Integer
        Dim da As IDbDataAdapter = GlobalSettings.Database.TableAdapters.HandheldTransactions.DataAdapter
        Dim db As clDatabase.Database = GlobalSettings.Database


        Select Case Type
            Case DBCountEnum.AllUnposted
                db.AddSelectParameter("IsPosted", "0", ParamTestEnum.Equal, OrderCriteriaEnum.None, False, 0)
                Return db.DBCountQuery(da, "HandheldLineID")
        End Select

    End Function

#End Region

#Region "Find"

    ''' <summary>
    ''' Searches only rows already loaded, not the database. GetUpperBound(0) is one less than the
    ''' number of matches: 0 means exactly one match and wraps it, -1 means none and returns
    ''' Nothing, and above 0 means duplicates and throws.
    ''' </summary>
    Public Function Find(ByVal HandheldLineID As Integer) As HandheldTransaction

        Dim rows() As clDatabase.dsHandheldTransactions.HandheldTransactionsRow
        rows = _table.Select("HandheldLineID = " & HandheldLineID.ToString)

        If rows.GetUpperBound(0) > 0 Then
            Throw New Exception("Multiple handheld transactions found with the same identifiers.")
        ElseIf rows.GetUpperBound(0) < 0 Then
            Return Nothing
        End If

        Return New HandheldTransaction(rows(0))

    End Function

#End Region


#Region "Specific Functions"

    ''' <summary>
    ''' Joins a database transaction so the preorders are saved together or not at all; any failure
    ''' rolls back and rethrows the innermost exception.
    ''' </summary>
    Public Sub CreatePreorders()
        Dim db As clDatabase.Database = GlobalSettings.Database
        Dim allPreorders As New PreorderList
        Dim p As Preorder
        Dim hh As HandheldTransaction
        Dim allFinancialEntities As New FinancialEntityList
        Dim fin As FinancialEntity

        Try
            db.JoinTransaction()

            For Each hh In Me
                If Not hh.IsPosted Then
                    ' Lines whose sold and paid quantities are equal are skipped.
                    If Not hh.QtySold = hh.QtyPaidFor Then
                        ' The financial entity is cached from the previous line and reloaded only
                        ' when EntityID changes, so entities 5, 5, 7 in that order cost two
                        ' lookups. fin starts as Nothing, so the first qualifying line always
                        ' queries, and after a failed lookup the next line queries again.
                        If fin Is Nothing OrElse fin.EntityID <> hh.EntityID Then
                            allFinancialEntities.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, hh.EntityID)
                            If allFinancialEntities.Count > 0 Then fin = allFinancialEntities(0) Else fin = Nothing
                        End If
                        ' Lines with no financial entity, or whose product is missing from the
                        ' global list, are skipped without error.
                        If Not fin Is Nothing Then
                            Dim prod As New Product
                            prod = GlobalSettings.AllProducts.Find(ProductList.FindEnum.ByProductID, hh.ProductID)
                            If prod Is Nothing Then Continue For

                            p = allPreorders.NewPreorder
                            p.HandheldLineID = hh.HandheldLineID
                            p.OrderEntityID = hh.EntityID
                            p.ProductID = hh.ProductID
                            p.ProductOrderCode = prod.OrderCode
                            ' The sale entity comes from the user's options, not from the handheld
                            ' line.
                            p.SaleEntityID = GlobalSettings.UserOptions.DefaultSaleEntityID
                            p.DateUpdated = DateNow()
                            p.UserUpdated = GlobalSettings.CurrentUser.UserID

                        End If
                    End If
                End If
            Next

            allPreorders.DBUpdate()
            db.CommitTransaction()

        Catch e As Exception
            db.RollbackTransaction()
            Throw e.GetBaseException
        End Try

    End Sub

#End Region

#Region "Implmentation"

    Protected Overrides ReadOnly Property ChildItem(ByVal index As Integer) As Object
        Get
            Return Me(index)
        End Get
    End Property

    ''' <summary>
    ''' Index is a position, not a HandheldLineID: into the whole table when no filter is active,
    ''' otherwise into the base class's FilteredRows. Each read returns a new wrapper around the
    ''' same row.
    ''' </summary>
    Default Public Overloads Property Item(ByVal index As Integer) As HandheldTransaction
        Get

            If Not _bFilterActive Then
                Return New HandheldTransaction(_table(index))
            Else
                With FilteredRows
                    Dim row As clDatabase.dsHandheldTransactions.HandheldTransactionsRow = .Item(index)
                    Dim Rec As New HandheldTransaction(row)
                    .Item(index) = row
                    Return Rec
                End With
            End If


        End Get
        Set(ByVal Value As HandheldTransaction)
            Throw New Exception("Item Set NOT IMPLEMENTED")
        End Set
    End Property

#End Region

#Region "Add"

    ''' <summary>
    ''' The exact-type test rejects subclasses. Rows from NewHandheldTransaction are already in this
    ''' table; a row of another table is copied in.
    ''' </summary>
    Public Overrides Sub Add(ByVal value As HandheldTransaction)

        If value.GetType Is GetType(HandheldTransaction) Then
            ' A row already attached to this table matches neither branch and is left alone, so
            ' adding it again creates no duplicate.
            If value.DataRow.RowState = DataRowState.Detached Then
                _table.AddHandheldTransactionsRow(value.DataRow)
            ElseIf value.DataRow.Table IsNot _table Then
                _table.ImportRow(value.DataRow)
            End If
        Else
            Throw New Exception("Bad data type")
        End If

    End Sub

#End Region

#Region "Remove"

    ''' <summary>
    ''' DirectCast throws for anything that is not a HandheldTransaction, and the typed overload
    ''' then throws, so removal always fails.
    ''' </summary>
    Public Overrides Sub Remove(ByVal value As Object)
        Remove(DirectCast(value, HandheldTransaction))
    End Sub

    Public Overrides Function Remove(ByVal value As HandheldTransaction) As Boolean
        Throw New Exception("Remove for Handheld transactions is not supported.")
    End Function

#End Region

#Region "Enumerator"
    ''' <summary>
    ''' Unlocked: reads the list's current rows at each step, so changes made during the loop affect
    ''' what is visited.
    ''' </summary>
    Public Overrides Function GetEnumerator() As IEnumerator(Of HandheldTransaction)
        Return New HandheldTransactionsEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, False)
    End Function

    ''' <summary>
    ''' Locked: selects rows matching the current filter and sort once, at creation, so later table
    ''' changes do not alter the sequence.
    ''' </summary>
    Public Overrides Function GetLockedEnumerator() As System.Collections.Generic.IEnumerator(Of HandheldTransaction)
        Return New HandheldTransactionsEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, True)
    End Function
    Public Class HandheldTransactionsEnumerator
        Implements IEnumerator(Of HandheldTransaction)


        ''' <summary>
        ''' Starts before the first row, so the first MoveNext lands on index 0; Current must not be
        ''' read until MoveNext has returned True.
        ''' </summary>
        Private _iCurrentRow As Integer = -1
        Private _ParentList As HandheldTransactionList
        Private _rows As List(Of DataRow)
        Private _IsLocked As Boolean

        Public Sub Dispose() Implements System.IDisposable.Dispose

        End Sub
        ''' <summary>
        ''' Filter and sort are used only for the locked snapshot; an unlocked enumerator stores no
        ''' rows and reads through ParentList each time.
        ''' </summary>
        Public Sub New(ByVal table As clDatabase.dsHandheldTransactions.HandheldTransactionsDataTable, ByVal ParentList As HandheldTransactionList, ByVal filter As String, ByVal sort As String, ByVal IsLocked As Boolean)
            If IsLocked Then
                _rows = New List(Of DataRow)(table.Select(filter, sort, DataViewRowState.CurrentRows))
                _IsLocked = IsLocked
            End If
            _ParentList = ParentList
        End Sub
        Public ReadOnly Property Current() As HandheldTransaction Implements System.Collections.Generic.IEnumerator(Of HandheldTransaction).Current
            Get
                If _IsLocked Then
                    Dim row As clDatabase.dsHandheldTransactions.HandheldTransactionsRow = _rows.Item(_iCurrentRow)
                    Dim Rec As New HandheldTransaction(row)
                    _rows.Item(_iCurrentRow) = row
                    Return Rec
                Else
                    If _ParentList.IsFilterActive Then
                        With _ParentList.FilteredRows
                            Dim row As clDatabase.dsHandheldTransactions.HandheldTransactionsRow = .Item(_iCurrentRow)
                            Dim Rec As New HandheldTransaction(row)
                            .Item(_iCurrentRow) = row
                            Return Rec
                        End With
                    Else
                        Return New HandheldTransaction(_ParentList._table.Item(_iCurrentRow))
                    End If
                End If
            End Get
        End Property
        Private ReadOnly Property _Current() As Object Implements System.Collections.IEnumerator.Current
            Get
                Return Me.Current()
            End Get
        End Property
        ''' <summary>
        ''' Ends once the index passes the last snapshot row when locked, or the parent list's Count
        ''' otherwise.
        ''' </summary>
        Public Function MoveNext() As Boolean Implements System.Collections.IEnumerator.MoveNext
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
        ''' A locked enumerator keeps its original snapshot after Reset rather than reading the
        ''' table again.
        ''' </summary>
        Public Sub Reset() Implements System.Collections.IEnumerator.Reset
            _iCurrentRow = -1
        End Sub

    End Class
#End Region

End Class
