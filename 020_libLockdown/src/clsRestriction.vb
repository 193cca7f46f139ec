' Wraps rows of two typed datasets, restriction-to-fund links and restriction limits, in objects
' built on TableBase, plus a list class over the fund links. Each wrapper holds one typed row and
' hands it to the base through _Baserow; its properties read and write that row directly.
' RestrictionFundList owns one dataset whose table DBFind fills from the database, and its Item,
' Find and enumerators build a fresh RestrictionFund around each row they return. NewData fills
' new rows with defaults, leaving the IDs at 0, which Validate rejects because it requires values
' of 1 or more. DBSave hands rows to the data adapter held by Globals.GlobalSettings.Database.
Imports System.Data.SqlClient
Imports clDatabase

''' <summary>
''' One link between a restriction and a fund, with billing flags and three percentages, kept in a
''' single RestrictionFundsRow.
''' </summary>
Public Class RestrictionFund
    Inherits TableBase

#Region " INITIALIZERS "
    ''' <summary>
    ''' The typed row behind every property; the same reference is stored in _Baserow so the base
    ''' class works on this row.
    ''' </summary>
    Protected _row As dsRestrictionFunds.RestrictionFundsRow

    ''' <summary>
    ''' Creates a private dataset just for this object, so the new row belongs to no list.
    ''' </summary>
    Public Sub New()
        NewPrep()
        Dim ds As New dsRestrictionFunds
        NewData(ds)
        NewPost()
    End Sub
    ''' <summary>
    ''' Wraps an existing row without copying it or applying defaults, so changes through this
    ''' object show in the row's own table.
    ''' </summary>
    Public Sub New(ByRef row As dsRestrictionFunds.RestrictionFundsRow)
        NewPrep()
        _row = row
        _Baserow = _row
        NewPost()
    End Sub
    ''' <summary>
    ''' Adds a new defaulted row to the given dataset, which is how
    ''' RestrictionFundList.NewRestrictionFund makes the row appear in the list at once.
    ''' </summary>
    Public Sub New(ByRef ds As dsRestrictionFunds)
        NewPrep()
        NewData(ds)
        NewPost()
    End Sub

    ''' <summary>
    ''' Creates the row, sets every column the class exposes, then adds it to the table, so the row
    ''' is attached and its auto-increment RestrictionFundID is assigned.
    ''' </summary>
    Public Sub NewData(ByRef ds As dsRestrictionFunds)
        _row = ds.RestrictionFunds.NewRestrictionFundsRow
        _Baserow = _row

        ' IDs start at 0, which Validate does not accept, so callers must set FundID before the
        ' row passes validation.
        _row.FundID = 0
        _row.RestrictionID = 0
        _row.NoBilling = False
        _row.BillWarning = False
        ' The three percentages start at -1 rather than 0.
        _row.CollectPercentInitial = -1
        _row.CollectPercentOverTime = -1
        _row.PayrollChargePercent = -1

        ' Adding the row here is what turns it from Detached into a row of ds.RestrictionFunds.
        ds.RestrictionFunds.AddRestrictionFundsRow(_row)
    End Sub

#End Region

#Region " PROPERTIES "
    Public ReadOnly Property RestrictionFundID() As Integer
        Get
            Return _row.RestrictionFundID
        End Get
    End Property
    Public Property FundID() As Integer
        Get
            Return _row.FundID
        End Get
        Set(ByVal Value As Integer)
            _row.FundID = Value
        End Set
    End Property
    Public Property RestrictionID() As Integer
        Get
            Return _row.RestrictionID
        End Get
        Set(ByVal Value As Integer)
            _row.RestrictionID = Value
        End Set
    End Property
    Public Property NoBilling() As Boolean
        Get
            Return _row.NoBilling
        End Get
        Set(ByVal value As Boolean)
            _row.NoBilling = value
        End Set
    End Property
    Public Property BillWarning() As Boolean
        Get
            Return _row.BillWarning
        End Get
        Set(ByVal value As Boolean)
            _row.BillWarning = value
        End Set
    End Property
    Public Property CollectPercentInitial() As Integer
        Get
            Return _row.CollectPercentInitial
        End Get
        Set(ByVal value As Integer)
            _row.CollectPercentInitial = value
        End Set
    End Property

    Public Property CollectPercentOverTime() As Integer
        Get
            Return _row.CollectPercentOverTime
        End Get
        Set(ByVal value As Integer)
            _row.CollectPercentOverTime = value
        End Set
    End Property

    Public Property PayrollChargePercent() As Integer
        Get
            Return _row.PayrollChargePercent
        End Get
        Set(ByVal value As Integer)
            _row.PayrollChargePercent = value
        End Set
    End Property

#End Region

#Region " METHODS "
    ''' <summary>
    ''' Rejects the row when FundID is 0 or negative, which includes the default left by NewData.
    ''' </summary>
    Protected Overrides Sub Validate()
        If _row.FundID < 1 Then Throw New ArgumentException("RestrictionID must be specified.")

    End Sub

    ''' <summary>
    ''' Sends the given rows through DBSaveHandler using the RestrictionFunds adapter from the
    ''' global database settings.
    ''' </summary>
    Protected Overrides Sub DBSave(ByRef rows() As System.Data.DataRow)
        Me.DBSaveHandler(Globals.GlobalSettings.Database.TableAdapters.RestrictionFunds.DataAdapter, rows)
    End Sub
#End Region

End Class
''' <summary>
''' A filterable list over one RestrictionFundsDataTable that hands out RestrictionFund wrappers for
''' its rows.
''' </summary>
Public Class RestrictionFundList
    Inherits TableCollectionBase(Of RestrictionFund)

#Region " INITIALIZERS "

    ''' <summary>
    ''' The list's own dataset; every row it loads or creates lives here.
    ''' </summary>
    Protected _ds As dsRestrictionFunds
    Protected _table As dsRestrictionFunds.RestrictionFundsDataTable

    ''' <summary>
    ''' The seed and step of -1 make rows created in memory get IDs -1, -2, -3, and so on, which
    ''' stay apart from the positive IDs that DBFind's All case selects.
    ''' </summary>
    Public Sub New()
        _ds = New dsRestrictionFunds
        _table = _ds.RestrictionFunds

        ' Only the first auto-increment column of the first table is changed, because the loop
        ' exits after it.
        Dim col As DataColumn
        For Each col In _ds.Tables(0).Columns
            If col.AutoIncrement Then
                col.AutoIncrementSeed = -1
                col.AutoIncrementStep = -1
                Exit For
            End If
        Next

        _Baseds = _ds
        Basetable = _table
    End Sub

    ''' <summary>
    ''' The returned object's row is already in this list's table, so it needs no Add call.
    ''' </summary>
    Public Function NewRestrictionFund() As RestrictionFund
        Return New RestrictionFund(_ds)
    End Function

#End Region

#Region " PROPERTIES "

#End Region

#Region " METHODS "
    ''' <summary>
    ''' FundGroupID has no explicit value, so it takes 7, one more than ByRestrictionIDList.
    ''' </summary>
    Public Enum DBFindEnum
        ByID = 1
        ByFundID = 2
        All = 3
        ByRestrictionID = 4
        ByFundNoBilling = 5
        ByRestrictionIDList = 6
        FundGroupID
    End Enum
    ''' <summary>
    ''' Loads rows into the list's dataset by one column test chosen by Type; Value is the compared
    ''' value except for All, which ignores it.
    ''' </summary>
    Public Function DBFind(ByVal ClearRecords As Boolean, ByVal Type As DBFindEnum, ByVal Value As Object) As Object
        Dim db As Database = Globals.GlobalSettings.Database, da As IDbDataAdapter = Globals.GlobalSettings.Database.TableAdapters.RestrictionFunds.DataAdapter
        ' With ClearRecords the list is emptied and its position reset, and the same flag goes on
        ' to DBSelectQuery; without it new rows join those already loaded.
        If ClearRecords Then Clear() : _iCurrentRow = 0
        Select Case Type
            Case DBFindEnum.ByID
                db.DBSelectQuery(ClearRecords, _ds, da, "RestrictionFundID", Value, SearchParameter.ParamTestEnum.Equal)
            Case DBFindEnum.ByFundID
                db.DBSelectQuery(ClearRecords, _ds, da, "FundID", Value, SearchParameter.ParamTestEnum.Equal)
            Case DBFindEnum.All
                ' Selects every row whose RestrictionFundID is greater than 0.
                db.DBSelectQuery(ClearRecords, _ds, da, "RestrictionFundID", 0, SearchParameter.ParamTestEnum.GreaterThan)
            Case DBFindEnum.ByRestrictionID
                db.DBSelectQuery(ClearRecords, _ds, da, "RestrictionID", Value, SearchParameter.ParamTestEnum.Equal)
            Case DBFindEnum.ByFundNoBilling
                db.DBSelectQuery(ClearRecords, _ds, da, "NoBilling", Value, SearchParameter.ParamTestEnum.Equal)
            Case DBFindEnum.ByRestrictionIDList
                ' InList tests RestrictionID against the list of IDs given in Value.
                db.DBSelectQuery(ClearRecords, _ds, da, "RestrictionID", Value, SearchParameter.ParamTestEnum.InList)
            ' The clause is registered on db through AddSelectParameter as a Passthrough before
            ' calling the DBSelectQuery overload that takes no column; CLng turns Value into a
            ' whole number, throwing if it cannot, before it is joined into the text.
            Case DBFindEnum.FundGroupID
                ' The restrictions' entries for the funds of the fund group Value.
                db.AddSelectParameter(" FundID IN (SELECT EntityID FROM Entities WHERE FundGroupID = " & CLng(Value) & ")", 0, SearchParameter.ParamTestEnum.Passthrough)
                db.DBSelectQuery(ClearRecords, _ds, da)
        End Select

    End Function

    ''' <summary>
    ''' Searches only rows already loaded in the table, not the database, and returns a new wrapper
    ''' around the single matching row.
    ''' </summary>
    Public Function Find(ByVal RestrictionID As Integer, ByVal FundID As Integer) As RestrictionFund
        Dim rows() As dsRestrictionFunds.RestrictionFundsRow = _table.Select("RestrictionID = " & RestrictionID.ToString & " AND FundID = " & FundID.ToString)

        ' GetUpperBound is one less than the count: 2 matches give 1 and throw, 0 matches give -1
        ' and return Nothing, and exactly 1 match gives 0 and falls through.
        If rows.GetUpperBound(0) > 0 Then Throw New Exception("Multiple entities found with the same identifiers.")
        If rows.GetUpperBound(0) < 0 Then Return Nothing

        Return New RestrictionFund(rows(0))
    End Function
#End Region

#Region " ICOLLECTION QUICK IMPLEMENTATION "

#Region " IENUMERABLE "
    Protected Overrides ReadOnly Property ChildItem(ByVal index As Integer) As Object
        Get
            Return Item(index)
        End Get
    End Property
    ''' <summary>
    ''' Each read builds a new wrapper, so two reads of the same index give different objects over
    ''' the same row.
    ''' </summary>
    Public Overloads Property Item(ByVal index As Integer) As RestrictionFund
        Get
            If Not _bFilterActive Then
                ' Without a filter the index counts table rows; with one it counts FilteredRows
                ' instead.
                Return New RestrictionFund(_table(index))
            Else
                Return New RestrictionFund(CType(FilteredRows(index), dsRestrictionFunds.RestrictionFundsRow))
            End If
        End Get
        Set(ByVal Value As RestrictionFund)
            Throw New Exception("Item Set NOT IMPLEMENTED")
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Only objects whose exact type is RestrictionFund are accepted; a subclass fails the type
    ''' test and throws.
    ''' </summary>
    Public Overrides Sub Add(ByVal value As RestrictionFund)
        If value.GetType Is GetType(RestrictionFund) Then
            Dim addRow As dsRestrictionFunds.RestrictionFundsRow = CType(value.DataRow, dsRestrictionFunds.RestrictionFundsRow)
            ' A row not yet in any table is added; a row from another table is copied in; a row
            ' already in this list's table is left as it is.
            If addRow.RowState = DataRowState.Detached Then
                _table.AddRestrictionFundsRow(addRow)
            ElseIf addRow.Table IsNot _table Then
                _table.ImportRow(addRow)
            End If
        Else
            Throw New Exception("Bad data type")
        End If
    End Sub

    ''' <summary>
    ''' Casts to RestrictionFund, which throws for any other type, and drops the Boolean result.
    ''' </summary>
    Public Overloads Overrides Sub Remove(ByVal value As Object)
        Remove(CType(value, RestrictionFund))
    End Sub

    ''' <summary>
    ''' Throws while a filter is active; otherwise scans the table for the first row with the same
    ''' RestrictionFundID and returns False when none matches.
    ''' </summary>
    Public Overloads Overrides Function Remove(ByVal value As RestrictionFund) As Boolean
        Dim rtn As Boolean
        If _bFilterActive Then Throw New Exception("Remove attempted with filter active")
        Dim row As dsRestrictionFunds.RestrictionFundsRow
        For Each row In _table.Rows
            If row.RestrictionFundID = value.RestrictionFundID Then
                ' Rows.Remove takes the row out of the table instead of marking it Deleted, and
                ' the loop exits at once after changing the collection it walks.
                _table.Rows.Remove(row)
                rtn = True
                Exit For
            End If
        Next
        Return rtn
    End Function

    ''' <summary>
    ''' Unlocked enumerator: it reads the parent list live, so the filter and sort passed here go
    ''' unused.
    ''' </summary>
    Public Overrides Function GetEnumerator() As IEnumerator(Of RestrictionFund)
        Return New restrictionfundsEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, False)
    End Function
    ''' <summary>
    ''' Locked enumerator: it copies the matching rows once, at creation, in the given filter and
    ''' sort order.
    ''' </summary>
    Public Overrides Function GetLockedEnumerator() As IEnumerator(Of RestrictionFund)
        Return New restrictionfundsEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, True)
    End Function

    ''' <summary>
    ''' Walks either a snapshot of rows taken at construction or the parent list's current rows by
    ''' index.
    ''' </summary>
    Public Class restrictionfundsEnumerator
        Implements IEnumerator(Of RestrictionFund)

        ''' <summary>
        ''' Starts at -1 so the first MoveNext moves to index 0.
        ''' </summary>
        Private _iCurrentRow As Integer = -1 'Index of current item
        Private _ParentList As RestrictionFundList 'Reference to the parent list    
        Private _rows As List(Of DataRow)
        Private _IsLocked As Boolean

        Public Sub Dispose() Implements System.IDisposable.Dispose
        End Sub

        Public Sub New(ByVal table As dsRestrictionFunds.RestrictionFundsDataTable, _
        ByVal ParentList As RestrictionFundList, _
        ByVal filter As String, _
        ByVal sort As String, _
        ByVal IsLocked As Boolean)

            ' Only the locked case builds _rows; CurrentRows leaves out deleted rows, and later
            ' changes to the table do not alter the snapshot.
            If IsLocked Then
                _rows = New List(Of DataRow)(table.Select(filter, sort, DataViewRowState.CurrentRows))
                _IsLocked = IsLocked
            End If

            _ParentList = ParentList 'store reference to paretn list
        End Sub

        Private ReadOnly Property IEnumerator_Current() As Object Implements System.Collections.IEnumerator.Current
            Get
                Return Me.Current
            End Get
        End Property

        ''' <summary>
        ''' Locked reads come from the snapshot; unlocked reads follow the parent list's filter
        ''' state at the moment of each call.
        ''' </summary>
        Public ReadOnly Property Current() As RestrictionFund Implements System.Collections.Generic.IEnumerator(Of RestrictionFund).Current
            Get
                If _IsLocked Then
                    Return New RestrictionFund(CType(_rows(_iCurrentRow), dsRestrictionFunds.RestrictionFundsRow))
                Else
                    If _ParentList.IsFilterActive Then
                        Return New RestrictionFund(CType(_ParentList.FilteredRows(_iCurrentRow), dsRestrictionFunds.RestrictionFundsRow))
                    Else
                        Return New RestrictionFund(_ParentList._table(_iCurrentRow))
                    End If

                End If

            End Get
        End Property

        ''' <summary>
        ''' Advances first, then checks the new index against the snapshot size or the parent list's
        ''' Count; with 3 items, the fourth call reaches index 3 and returns False.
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

        Public Sub Reset() Implements System.Collections.IEnumerator.Reset
            _iCurrentRow = -1
        End Sub

    End Class
#End Region
End Class
''' <summary>
''' One limit of a restriction, with its type, target product, group or property group, and
''' quantity, amount and period values held in a RestrictionLimitsRow.
''' </summary>
Public Class RestrictionLimit
    Inherits TableBase

#Region " INITIALIZERS "
    Protected _row As dsRestrictionLimits.RestrictionLimitsRow

    Public Sub New()
        NewPrep()
        Dim ds As New dsRestrictionLimits
        NewData(ds)
        NewPost()
    End Sub
    Public Sub New(ByRef row As dsRestrictionLimits.RestrictionLimitsRow)
        NewPrep()
        _row = row
        _Baserow = _row
        NewPost()
    End Sub
    Public Sub New(ByRef ds As dsRestrictionLimits)
        NewPrep()
        NewData(ds)
        NewPost()
    End Sub

    ''' <summary>
    ''' Fills the new row with defaults and attaches it to ds.RestrictionLimits, in the same way as
    ''' RestrictionFund.NewData.
    ''' </summary>
    Public Sub NewData(ByRef ds As dsRestrictionLimits)
        _row = ds.RestrictionLimits.NewRestrictionLimitsRow
        _Baserow = _row

        ' LimitType 0 is SingleProduct, the first member of RestrictionLimitType.
        _row.RestrictionID = 0
        _row.LimitType = 0
        _row.ProductID = 0
        _row.ProductGroupID = 0
        ' -1 in the quantity, amount and period columns makes the matching Display properties
        ' return an empty string.
        _row.QtySingle = -1
        _row.AmountSingle = -1
        _row.QtyPeriod = -1
        _row.AmountPeriod = -1
        _row.QtyOrders = -1
        _row.Period = -1
        _row.QtyMaxActive = -1
        _row.PropertyGroupID = 0

        ds.RestrictionLimits.AddRestrictionLimitsRow(_row)
    End Sub

#End Region

#Region " PROPERTIES "
    ''' <summary>
    ''' True only for TotalLimitedProducts, TotalLimitedGroups and TotalLimitedPropertyGroups.
    ''' </summary>
    Public ReadOnly Property IsLimitedType() As Boolean
        Get
            ' Not(A <> x AndAlso A <> y) equals (A = x OrElse A = y), so the expression tests
            ' membership in the three limited totals.
            Return Not ((LimitType <> RestrictionLimitType.TotalLimitedGroups) AndAlso (LimitType <> RestrictionLimitType.TotalLimitedProducts)) OrElse (LimitType = RestrictionLimitType.TotalLimitedPropertyGroups)
        End Get
    End Property
    Public ReadOnly Property RestrictionLimitID() As Integer
        Get
            Return _row.RestrictionLimitID
        End Get
    End Property
    Public Property RestrictionID() As Integer
        Get
            Return _row.RestrictionID
        End Get
        Set(ByVal Value As Integer)
            _row.RestrictionID = Value
        End Set
    End Property
    Public Enum RestrictionLimitType
        SingleProduct
        SingleGroup
        TotalLimitedProducts
        TotalLimitedGroups
        TotalUnlimitedProducts
        TotalUnlimitedGroups
        TotalAllProducts
        SinglePropertyGroup
        TotalLimitedPropertyGroups
        TotalUnlimitedPropertyGroups
        TotalAllPropertyGroups
    End Enum
    ''' <summary>
    ''' Stored in the row as an integer and cast back on read, so values follow the enum's order
    ''' starting from 0.
    ''' </summary>
    Public Property LimitType() As RestrictionLimitType
        Get
            Return CType(_row.LimitType, RestrictionLimitType)
        End Get
        Set(ByVal Value As RestrictionLimitType)
            _row.LimitType = Value
        End Set
    End Property
    Public Property ProductID() As Integer
        Get
            Return _row.ProductID
        End Get
        Set(ByVal Value As Integer)
            _row.ProductID = Value
        End Set
    End Property
    Public Property ProductGroupID() As Integer
        Get
            Return _row.ProductGroupID
        End Get
        Set(ByVal Value As Integer)
            _row.ProductGroupID = Value
        End Set
    End Property
    Public Property PropertyGroupID() As Integer
        Get
            Return _row.PropertyGroupID
        End Get
        Set(ByVal value As Integer)
            _row.PropertyGroupID = value
        End Set
    End Property
    Public Property QtySingle() As Integer
        Get
            Return _row.QtySingle
        End Get
        Set(ByVal Value As Integer)
            _row.QtySingle = Value
        End Set
    End Property
    ''' <summary>
    ''' Values of 0 or more are shown as text; any negative value, such as the default -1, shows as
    ''' blank.
    ''' </summary>
    Public ReadOnly Property DisplayQtySingle() As String
        Get
            If _row.QtySingle >= 0 Then
                Return _row.QtySingle.ToString
            Else
                Return ""
            End If
        End Get
    End Property
    Public Property QtyPeriod() As Integer
        Get
            Return _row.QtyPeriod
        End Get
        Set(ByVal Value As Integer)
            _row.QtyPeriod = Value
        End Set
    End Property
    Public ReadOnly Property DisplayQtyPeriod() As String
        Get
            If _row.QtyPeriod >= 0 Then
                Return _row.QtyPeriod.ToString
            Else
                Return ""
            End If
        End Get
    End Property
    Public Property AmountSingle() As Integer
        Get
            Return _row.AmountSingle
        End Get
        Set(ByVal Value As Integer)
            _row.AmountSingle = Value
        End Set
    End Property
    ''' <summary>
    ''' Non-negative amounts go through MoneyFormat; negative amounts show as blank.
    ''' </summary>
    Public ReadOnly Property DisplayAmountSingle() As String
        Get
            If _row.AmountSingle >= 0 Then
                Return MoneyFormat(_row.AmountSingle)
            Else
                Return ""
            End If
        End Get
    End Property
    Public Property AmountPeriod() As Integer
        Get
            Return _row.AmountPeriod
        End Get
        Set(ByVal Value As Integer)
            _row.AmountPeriod = Value
        End Set
    End Property
    Public ReadOnly Property DisplayAmountPeriod() As String
        Get
            If _row.AmountPeriod >= 0 Then
                Return MoneyFormat(_row.AmountPeriod)
            Else
                Return ""
            End If
        End Get
    End Property
    Public Property QtyOrders() As Integer
        Get
            Return _row.QtyOrders
        End Get
        Set(ByVal Value As Integer)
            _row.QtyOrders = Value
        End Set
    End Property
    ''' <summary>
    ''' Returns the Integer, converted to String on return, when it is 0 or more, and blank
    ''' otherwise.
    ''' </summary>
    Public Property DisplayQtyOrders() As String
        Get
            If _row.QtyOrders >= 0 Then
                Return _row.QtyOrders
            Else
                Return ""
            End If
        End Get
        Set(ByVal value As String)
        End Set
    End Property
    Public Property Period() As Integer
        Get
            Return _row.Period
        End Get
        Set(ByVal Value As Integer)
            _row.Period = Value
        End Set
    End Property
    Public ReadOnly Property DisplayPeriod() As String
        Get
            If _row.Period >= 0 Then
                Return _row.Period.ToString
            Else
                Return ""
            End If
        End Get
    End Property
    Public Property QtyMaxActive() As Integer
        Get
            Return _row.QtyMaxActive
        End Get
        Set(ByVal Value As Integer)
            _row.QtyMaxActive = Value
        End Set
    End Property
    ''' <summary>
    ''' Same pattern as the other Display properties: an Integer converted on return when
    ''' non-negative, and blank otherwise.
    ''' </summary>
    Public ReadOnly Property DisplayQtyMaxActive() As String
        Get
            If _row.QtyMaxActive >= 0 Then
                Return _row.QtyMaxActive
            Else
                Return ""
            End If
        End Get
    End Property
#End Region

#Region " METHODS "
    ''' <summary>
    ''' Rejects the row while RestrictionID is 0 or negative, including the default from NewData.
    ''' </summary>
    Protected Overrides Sub Validate()
        If _row.RestrictionID < 1 Then Throw New ArgumentException("RestrictionID must be specified.")
    End Sub
    ''' <summary>
    ''' Saves through the RestrictionLimits adapter from the global database settings.
    ''' </summary>
    Protected Overrides Sub DBSave(ByRef rows() As System.Data.DataRow)
        Me.DBSaveHandler(Globals.GlobalSettings.Database.TableAdapters.RestrictionLimits.DataAdapter, rows)
    End Sub
#End Region

End Class
