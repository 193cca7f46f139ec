' Holds the vending machines loaded from the database and returns each row as a VendingMachine
' object. DBFind adds select parameters to the shared global database object and then runs the
' query into this list's own typed dataset. FindByType searches only the rows already loaded, and
' BuildList turns the loaded rows into a parenthesised, comma-separated ID list. The dataset and
' table are handed to the base class in the constructor. The filter state inherited from the base
' class (_bFilterActive, FilteredRows, _sCurrentFilter, _sCurrentSort) decides which rows indexing
' and enumeration see. Every read builds a new VendingMachine from a row, so two reads of the same
' index give distinct objects.
Imports clDatabase

Public Class VendingMachineList
    Inherits TableCollectionBase(Of VendingMachine)

#Region " Members "

    ''' <summary>
    ''' Dataset owned by this list; every row the list exposes lives in its VendingMachines table,
    ''' held in _table.
    ''' </summary>
    Protected _ds As dsVendingMachines

    Protected _table As dsVendingMachines.VendingMachinesDataTable

#End Region

#Region " Constructor "

    ''' <summary>
    ''' Gives the first auto-increment column a seed and step of -1, so rows created in memory get
    ''' keys -1, -2, -3 and so on. Exit For stops after that first column, so any further
    ''' auto-increment columns are left unchanged.
    ''' </summary>
    Public Sub New()
        _ds = New dsVendingMachines
        _table = _ds.VendingMachines
        For Each col As DataColumn In _ds.Tables(0).Columns
            If col.AutoIncrement Then
                col.AutoIncrementSeed = -1
                col.AutoIncrementStep = -1
                Exit For
            End If
        Next

        ' Registers the same dataset and table with the base class, whose members such as Clear
        ' and the filter state work on them.
        _Baseds = _ds
        Basetable = _table
    End Sub

#End Region

#Region " New Item "

    ''' <summary>
    ''' The new machine is tied to this list's dataset. Add imports a row only when that row belongs
    ''' to a different table.
    ''' </summary>
    Public Function NewVendingMachine() As VendingMachine
        Return New VendingMachine(_ds)
    End Function

#End Region

#Region " Find Routine "

    Public Enum DBFindEnum
        ByVendingMachineID
        ByMachineGUID
        ByCustomerID
        ByVendingMachineIDList
        ActiveByCustomerID
        ActiveByVendingLocationID
        ActiveOnsite
        ActiveOffsite
        AllActive
        ActiveByPricelistID
        All
        dbfTerminalSerialNum
    End Enum

    ''' <summary>
    ''' With ClearRecords True, the loaded rows are cleared first. With False, the query results
    ''' join the rows already present, and the same flag is passed on to DBSelectQuery. The select
    ''' parameters are added to the shared database object before the query runs. The function
    ''' returns no value; its results land in _ds.
    ''' </summary>
    Function DBFind(ClearRecords As Boolean, DBFindType As DBFindEnum, Value As Object)
        Dim db As Database = Globals.GlobalSettings.Database
        Dim da As IDbDataAdapter = Globals.GlobalSettings.Database.TableAdapters.VendingMachines.DataAdapter
        If ClearRecords Then Me.Clear()
        Me._iCurrentRow = 0

        Select Case DBFindType
            Case DBFindEnum.ByVendingMachineID
                db.AddSelectParameter("VendingMachineID", Value, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0L)
            Case DBFindEnum.ByVendingMachineIDList
                ' Value holds several IDs, matched with the InList test rather than Equal.
                db.AddSelectParameter("VendingMachineID", Value, SearchParameter.ParamTestEnum.InList, SearchParameter.OrderCriteriaEnum.None, False, 0L)
            Case DBFindEnum.ByMachineGUID
                db.AddSelectParameter("GUIDReference", Value, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0L)
            Case DBFindEnum.ByCustomerID
                db.AddSelectParameter("CustomerID", Value, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0L)
                ' NoTest with Ascending adds ordering by MachineName without filtering on it.
                db.AddSelectParameter("MachineName", "", SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, 0L)
            Case DBFindEnum.ActiveByCustomerID
                db.AddSelectParameter("CustomerID", Value, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0L)
                db.AddSelectParameter("IsActive", True, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0L)
                db.AddSelectParameter("MachineName", "", SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, 0L)
            Case DBFindEnum.ActiveByPricelistID
                db.AddSelectParameter("PricelistID", Value, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0L)
                db.AddSelectParameter("IsActive", True, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0L)
                db.AddSelectParameter("MachineName", "", SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, 0L)
            Case DBFindEnum.ActiveByVendingLocationID
                db.AddSelectParameter("VendingLocationID", Value, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0L)
                db.AddSelectParameter("IsActive", True, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0L)
            Case DBFindEnum.ActiveOnsite
                db.AddSelectParameter("IsActive", True, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0L)
                db.AddSelectParameter("IsOnsite", True, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0L)
            Case DBFindEnum.ActiveOffsite
                db.AddSelectParameter("IsActive", True, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0L)
                db.AddSelectParameter("IsOnsite", False, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0L)
            Case DBFindEnum.AllActive
                db.AddSelectParameter("IsActive", True, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.Descending, False, 0L)
                db.AddSelectParameter("MachineName", "", SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, 0L)
            Case DBFindEnum.All
                db.AddSelectParameter("MachineName", "", SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Ascending, False, 0L)
            Case DBFindEnum.dbfTerminalSerialNum
                ' The active machine of the vending terminal of serial number Value: a machine is
                ' set up under its terminal's serial number as its name.
                db.AddSelectParameter("MachineName", CStr(Value), SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0L)
                db.AddSelectParameter("IsActive", True, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0L)
            ' Any DBFindEnum member without a case here throws, with its name as the message, so
            ' new members need a case.
            Case Else
                Throw New NotImplementedException(DBFindType.ToString)
        End Select

        db.DBSelectQuery(ClearRecords, _ds, da)
    End Function

    Public Enum FindEnum
        ByVendingMachineID
        ByMachineGUID
    End Enum

    ''' <summary>
    ''' Searches only the rows already in _table, not the database. For example, ID 42 gives the
    ''' expression "VendingMachineID = 42", while a GUID value is put in quotes because the column
    ''' holds text.
    ''' </summary>
    Function FindByType(FindType As FindEnum, value As Object) As VendingMachine
        Dim rows() As dsVendingMachines.VendingMachinesRow

        Select Case FindType
            Case FindEnum.ByVendingMachineID
                rows = _table.Select(String.Format("VendingMachineID = {0}", value.ToString))
            Case FindEnum.ByMachineGUID
                rows = _table.Select(String.Format("GUIDReference = '{0}'", value.ToString))
        End Select

        ' GetUpperBound(0) is the row count minus one. With 0 rows it gives -1 and the function
        ' returns Nothing; with 1 row it gives 0 and that row is returned; with 2 rows it gives 1
        ' and an exception is thrown.
        If rows.GetUpperBound(0) > 0 Then
            Throw New Exception("Multiple VendingMachines found with the same identifier.")
        ElseIf rows.GetUpperBound(0) < 0 Then
            Return Nothing
        Else
            Return New VendingMachine(rows(0))
        End If
    End Function

#End Region

#Region " BuildList "

    Public Enum BuildListEnum
        PriceLists
        VendingLocations
        Customers
    End Enum

    Public Function BuildList(ListType As BuildListEnum) As String
        Return BuildList(ListType, Nothing)
    End Function

    ''' <summary>
    ''' Enumerates the list through GetEnumerator, so an active filter limits which machines count.
    ''' For PriceLists and VendingLocations, an ID of -1 is skipped; Customers has no such check.
    ''' IDs are appended once each, and IncludedValues is appended as given. Example: price list IDs
    ''' 5, 5, -1 and 7 with IncludedValues "9,10" give "(-1,5,7,9,10)". An empty list with no
    ''' included values gives "(-1)".
    ''' </summary>
    Public Function BuildList(ListType As BuildListEnum, IncludedValues As String) As String
        Dim alIDs As New ArrayList
        Dim sbList As New Text.StringBuilder

        sbList.Append("(-1") 'Start with an ID that should not exist in the table

        For Each vm As VendingMachine In Me
            Dim ItemID As String = String.Empty
            Select Case ListType
                Case BuildListEnum.PriceLists
                    If vm.PriceListID <> -1 Then ItemID = vm.PriceListID
                Case BuildListEnum.VendingLocations
                    If vm.VendingLocationID <> -1 Then ItemID = vm.VendingLocationID
                Case BuildListEnum.Customers
                    ItemID = vm.CustomerID
                Case Else
                    Throw New NotImplementedException
            End Select

            ' Duplicates are detected by comparing the ID text held in the ArrayList.
            If ItemID.Length > 0 AndAlso Not alIDs.Contains(ItemID) Then
                sbList.Append(String.Format(",{0}", ItemID))
                alIDs.Add(ItemID)
            End If
        Next
        If Not String.IsNullOrEmpty(IncludedValues) Then
            sbList.Append(",")
            sbList.Append(IncludedValues)
        End If

        sbList.Append(")")

        Return sbList.ToString
    End Function

#End Region

#Region " Overrides "

    ''' <summary>
    ''' Lets base-class code reach the typed items by index.
    ''' </summary>
    Protected Overrides ReadOnly Property ChildItem(index As Integer) As Object
        Get
            Return Item(index)
        End Get
    End Property

    ''' <summary>
    ''' The index refers to the table when no filter is active and to FilteredRows when one is, so
    ''' the same index can mean a different machine once a filter is applied.
    ''' </summary>
    Overloads Property Item(index As Integer) As VendingMachine
        Get
            If Not _bFilterActive Then
                Return New VendingMachine(_table(index))
            Else
                Return New VendingMachine(FilteredRows(index))
            End If
        End Get
        Set(value As VendingMachine)
            Throw New NotImplementedException
        End Set
    End Property

    ''' <summary>
    ''' GetType comparison requires the exact VendingMachine type, so subclasses are rejected. A
    ''' temporary VendingMachine is created only to obtain that type. A row that already belongs to
    ''' _table is left alone; a row from another table is copied in by ImportRow.
    ''' </summary>
    Overrides Sub Add(value As VendingMachine)
        Dim vm As New VendingMachine
        If value.GetType Is vm.GetType Then
            If value.DataRow.Table IsNot _table Then _table.ImportRow(value.DataRow)
        Else
            Throw New ArgumentException("Bad data type")
        End If
    End Sub

    ''' <summary>
    ''' A value that is not a VendingMachine fails at the CType cast.
    ''' </summary>
    Overrides Sub Remove(value As Object)
        Remove(CType(value, VendingMachine))
    End Sub

    ''' <summary>
    ''' Refused while a filter is active. Rows.Remove takes the row out of the table entirely rather
    ''' than marking it Deleted.
    ''' </summary>
    Overrides Function Remove(value As VendingMachine) As Boolean
        If _bFilterActive Then Throw New Exception("Remove attempted with filter active")
        For Each dvm As dsVendingMachines.VendingMachinesRow In _table.Rows
            ' Rows are matched by VendingMachineID, and Return True stops after the first match, so
            ' at most one row is removed.
            If dvm.VendingMachineID = value.VendingMachineID Then
                _table.Rows.Remove(dvm)
                Return True
            End If
        Next
        Return False
    End Function

#End Region

#Region " Enumeator "

    ''' <summary>
    ''' Unlocked: each step reads the parent's current rows and Count, so changes made to the table
    ''' during the loop affect what is visited.
    ''' </summary>
    Overrides Function GetEnumerator() As System.Collections.Generic.IEnumerator(Of VendingMachine)
        Return New VendingMachineEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, False, DataViewRowState.CurrentRows)
    End Function

    ''' <summary>
    ''' Locked: takes a snapshot array from Select using the current filter and sort when the
    ''' enumerator is created, so later table changes do not alter which rows are visited.
    ''' </summary>
    Public Overrides Function GetLockedEnumerator() As System.Collections.Generic.IEnumerator(Of VendingMachine)
        Return New VendingMachineEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, True, DataViewRowState.CurrentRows)
    End Function

    ''' <summary>
    ''' Same as the locked enumerator, but the caller chooses the row state, for example only added
    ''' or only deleted rows.
    ''' </summary>
    Function GetLockedEnumeratorView(View As DataViewRowState) As System.Collections.Generic.IEnumerator(Of VendingMachine)
        Return New VendingMachineEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, True, View)
    End Function

    Public Class VendingMachineEnumerator
        Implements Collections.Generic.IEnumerator(Of VendingMachine)

        ''' <summary>
        ''' Starts before the first row, so MoveNext must be called before Current.
        ''' </summary>
        Dim _iCurrentRow As Integer = -1
        Dim _ParentList As VendingMachineList

        Dim _Rows() As DataRow
        Dim _IsLocked As Boolean


        ''' <summary>
        ''' When the enumerator is not locked, _Rows stays Nothing and the filter, sort and view
        ''' arguments are not used.
        ''' </summary>
        Sub New(table As dsVendingMachines.VendingMachinesDataTable, ParentList As VendingMachineList, filter As String, sort As String, IsLocked As Boolean, view As DataViewRowState)
            If IsLocked Then
                _Rows = table.Select(filter, sort, view)
                _IsLocked = True
            End If
            _ParentList = ParentList
        End Sub

#Region " IEnumerator "

        Public ReadOnly Property Current() As VendingMachine Implements Collections.Generic.IEnumerator(Of VendingMachine).Current
            Get
                If _IsLocked Then
                    Return New VendingMachine(_Rows(_iCurrentRow))
                Else
                    If _ParentList.IsFilterActive Then
                        Return New VendingMachine(_ParentList.FilteredRows(_iCurrentRow))
                    Else
                        Return New VendingMachine(_ParentList._table(_iCurrentRow))
                    End If
                End If
            End Get
        End Property

        Private ReadOnly Property IEnumerator_Current() As Object Implements IEnumerator.Current
            Get
                Return Me.Current
            End Get
        End Property

        ''' <summary>
        ''' Increments first, then checks the bound. With a locked set of 3 rows, calls that reach
        ''' indexes 0, 1 and 2 return True, and the call that reaches index 3 returns False. When
        ''' unlocked, the parent's Count is read again on each call.
        ''' </summary>
        Public Function MoveNext() As Boolean Implements IEnumerator.MoveNext
            _iCurrentRow += 1
            If _IsLocked Then
                If _iCurrentRow > _Rows.Length - 1 Then Return False
            Else
                If _iCurrentRow > _ParentList.Count - 1 Then Return False
            End If
            Return True
        End Function

        Public Sub Reset() Implements IEnumerator.Reset
            _iCurrentRow = -1
        End Sub

#End Region

#Region " IDisposable Support "

        Private disposedValue As Boolean ' To detect redundant calls

        ' IDisposable
        Protected Overridable Sub Dispose(disposing As Boolean)
            If Not Me.disposedValue Then
                If disposing Then
                End If
            End If
            Me.disposedValue = True
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Dispose(True)
        End Sub

#End Region

    End Class

#End Region

End Class
