''' <summary>
''' Wraps vending-location records and their per-slot product details as objects over typed dataset
''' rows, along with a list type that loads, filters and enumerates the details. Each property reads
''' or writes straight through to the wrapped row, and each wrapper also gives that row to the base
''' class as _Baserow, which the overridden Validate and DBSave hooks serve when saving. Details
''' refer to their location by VendingLocationID and fail validation below 1, so a location needs a
''' real ID before its details are saved. CopyVendingLocation shows the whole path: save a new
''' location, load the source's details, then save one new detail per slot.
''' </summary>
Public Class VendingLocation
    Inherits TableBase

#Region "Declarations"
    ''' <summary>
    ''' The typed row that every property reads and writes; it is shared with the base class through
    ''' _Baserow and with whatever dataset or row the caller passed in.
    ''' </summary>
    Protected _row As clDatabase.dsVendingLocations.VendingLocationsRow
    ''' <summary>
    ''' Empty until LoadDetails fills it; CopyVendingLocation refills it from the database each time
    ''' it runs.
    ''' </summary>
    Public DetailList As New VendingLocationDetailList
#End Region

#Region "Constructors"
    Public Sub New()
        MyBase.new()

        ' Builds a private dataset, so the new location is independent of any list; NewData adds
        ' the row in Added state.
        Me.NewPrep()
        Dim ds As New clDatabase.dsVendingLocations
        Me.NewData(ds)
        Me.NewPost()
    End Sub

    ''' <summary>
    ''' Wraps an existing row without applying defaults, so edits through the properties change the
    ''' caller's row directly.
    ''' </summary>
    Public Sub New(ByRef row As clDatabase.dsVendingLocations.VendingLocationsRow)
        Me.NewPrep()
        Me._row = row
        Me._Baserow = Me._row
        Me.NewPost()
    End Sub

    ''' <summary>
    ''' Adds the new row to the caller's dataset, so it is held alongside that dataset's other rows.
    ''' </summary>
    Public Sub New(ByRef ds As clDatabase.dsVendingLocations)
        Me.NewPrep()
        Me.NewData(ds)
        Me.NewPost()
    End Sub
#End Region

#Region "New functions"

    ''' <summary>
    ''' Creates a row, gives it defaults and appends it to the table; _Baserow must point at the
    ''' same row so the base class works on it.
    ''' </summary>
    Private Sub NewData(ByRef ds As clDatabase.dsVendingLocations)
        Me._row = ds.VendingLocations.NewVendingLocationsRow

        Me._Baserow = Me._row

        ' An empty name is a placeholder that Validate rejects, so callers must set LocationName
        ' before saving.
        Me._row.LocationName = String.Empty
        Me._row.IsActive = True
        Me._row.LastEditedBy = Globals.GlobalSettings.CurrentUser.UserID
        Me._row.LastEditDate = libLockdown.DateNow
        ' The "D" format gives the 36-character hyphenated form of a fresh GUID, so each new
        ' location gets its own reference.
        Me._row.GUIDReference = System.Guid.NewGuid.ToString("D")
        Me._row.IsOnsite = False


        ' Adding the row puts it in Added state, which a data adapter sends as an insert.
        ds.VendingLocations.AddVendingLocationsRow(Me._row)
    End Sub

#End Region

#Region "Properties"


    Public Property VendingLocationID() As Integer
        Get
            Return Me._row.VendingLocationID
        End Get
        Set(ByVal Value As Integer)
            Me._row.VendingLocationID = Value
        End Set
    End Property


    Public Property LocationName() As String
        Get
            Return Me._row.LocationName
        End Get
        Set(ByVal Value As String)
            Me._row.LocationName = Value
        End Set
    End Property


    Public Property IsActive() As Boolean
        Get
            Return Me._row.IsActive
        End Get
        Set(ByVal Value As Boolean)
            Me._row.IsActive = Value
        End Set
    End Property


    Public Property LastEditedBy() As Integer
        Get
            Return Me._row.LastEditedBy
        End Get
        Set(ByVal Value As Integer)
            Me._row.LastEditedBy = Value
        End Set
    End Property


    Public Property LastEditDate() As Date
        Get
            Return Me._row.LastEditDate
        End Get
        Set(ByVal Value As Date)
            Me._row.LastEditDate = Value
        End Set
    End Property


    Public Property GUIDReference() As String
        Get
            Return Me._row.GUIDReference
        End Get
        Set(ByVal Value As String)
            Me._row.GUIDReference = Value
        End Set
    End Property


    Public Property IsOnsite() As Boolean
        Get
            Return Me._row.IsOnsite
        End Get
        Set(ByVal Value As Boolean)
            Me._row.IsOnsite = Value
        End Set
    End Property

#End Region

#Region "Overrides/Overloads"

    Protected Overrides Sub Validate()
        MyBase.Validate()

        ' Catches both Nothing and the empty string, the default from NewData included.
        If String.IsNullOrEmpty(Me._row.LocationName) Then Throw New ArgumentException("You must specify a LocationName")

    End Sub

    Protected Overrides Sub DBSave(ByRef rows() As System.Data.DataRow)

        ' Stamps the current user and time onto the row before the rows are handed on, so the
        ' stamp goes out in the same save.
        Me.LastEditedBy = Globals.GlobalSettings.CurrentUser.UserID
        Me.LastEditDate = libLockdown.DateNow

        MyBase.DBSaveHandler(Globals.GlobalSettings.Database.TableAdapters.VendingLocations.DataAdapter, rows)

    End Sub
#End Region

#Region "Methods"


    Public Sub LoadDetails()
        ' Passing True clears DetailList first, so repeated calls replace rather than append; the
        ' query sorts by VendingRow, then VendingColumn.
        Me.DetailList.DBFind(True, VendingLocationDetailList.DBFindEnum.ByVendingLocationID, Me.VendingLocationID)
    End Sub

    Public Function CopyVendingLocation(ByVal LocationName As String) As VendingLocation

        ' Only the given name and IsOnsite are taken from this location; IsActive comes back True
        ' and GUIDReference is new, both from NewData.
        Dim Copy As New VendingLocation
        Copy.LocationName = LocationName
        Copy.IsOnsite = Me.IsOnsite
        ' The copy is saved before its details are built because each detail reads
        ' Copy.VendingLocationID, and detail Validate rejects any ID below 1.
        Copy.DBNew()
        ' Reloads this location's details from the database into DetailList, replacing what it
        ' held.
        Me.LoadDetails()

        ' Each slot becomes its own detail row pointing at the copy, and each is saved separately
        ' with DBNew.
        For Each rec As VendingLocationDetail In Me.DetailList
            Dim ThisOne As New VendingLocationDetail With
                {
                    .VendingLocationID = Copy.VendingLocationID,
                    .ProductID = rec.ProductID,
                    .VendingColumn = rec.VendingColumn,
                    .VendingRow = rec.VendingRow
                }
            ThisOne.DBNew()
        Next
        Return Copy
    End Function

#End Region

End Class


#Region "Vending Location Detail"
''' <summary>
''' One product slot in a location, identified by VendingRow and VendingColumn and holding a
''' ProductID.
''' </summary>
Public Class VendingLocationDetail
    Inherits TableBase

#Region "Declarations"
    Protected _row As clDatabase.dsVendingLocationDetails.VendingLocationDetailsRow
#End Region

#Region "Constructors"
    Public Sub New()
        MyBase.new()

        Me.NewPrep()
        Dim ds As New clDatabase.dsVendingLocationDetails
        Me.NewData(ds)
        Me.NewPost()
    End Sub

    Public Sub New(ByRef row As clDatabase.dsVendingLocationDetails.VendingLocationDetailsRow)
        Me.NewPrep()
        Me._row = row
        Me._Baserow = Me._row
        Me.NewPost()
    End Sub

    Public Sub New(ByRef ds As clDatabase.dsVendingLocationDetails)
        Me.NewPrep()
        Me.NewData(ds)
        Me.NewPost()
    End Sub
#End Region

#Region "New functions"

    ''' <summary>
    ''' The defaults of 0 and empty string all fail Validate, so a caller must set location,
    ''' product, row and column before saving.
    ''' </summary>
    Private Sub NewData(ByRef ds As clDatabase.dsVendingLocationDetails)
        Me._row = ds.VendingLocationDetails.NewVendingLocationDetailsRow

        Me._Baserow = Me._row

        Me._row.VendingLocationID = 0
        Me._row.ProductID = 0
        Me._row.VendingRow = String.Empty
        Me._row.VendingColumn = String.Empty

        ds.VendingLocationDetails.AddVendingLocationDetailsRow(Me._row)
    End Sub

#End Region

#Region "Properties"


    Public Property VendingLocationDetailID() As Integer
        Get
            Return Me._row.VendingLocationDetailID
        End Get
        Set(ByVal Value As Integer)
            Me._row.VendingLocationDetailID = Value
        End Set
    End Property


    Public Property VendingLocationID() As Integer
        Get
            Return Me._row.VendingLocationID
        End Get
        Set(ByVal Value As Integer)
            Me._row.VendingLocationID = Value
        End Set
    End Property


    Public Property ProductID() As Integer
        Get
            Return Me._row.ProductID
        End Get
        Set(ByVal Value As Integer)
            Me._row.ProductID = Value
        End Set
    End Property


    Public Property VendingRow() As String
        Get
            Return Me._row.VendingRow
        End Get
        Set(ByVal Value As String)
            Me._row.VendingRow = Value
        End Set
    End Property


    Public Property VendingColumn() As String
        Get
            Return Me._row.VendingColumn
        End Get
        Set(ByVal Value As String)
            Me._row.VendingColumn = Value
        End Set
    End Property

#End Region

#Region "Overrides/Overloads"

    Protected Overrides Sub Validate()
        MyBase.Validate()

        ' IDs are checked with < 1, so zero defaults and negative values are both refused.
        If Me._row.VendingLocationID < 1 Then Throw New ArgumentException("You must specify a VendingLocationID")
        If Me._row.ProductID < 1 Then Throw New ArgumentException("You must specify a ProductID")
        If String.IsNullOrEmpty(Me._row.VendingRow) Then Throw New ArgumentException("You must specify a VendingRow")
        If String.IsNullOrEmpty(Me._row.VendingColumn) Then Throw New ArgumentException("You must specify a VendingColumn")

    End Sub

    Protected Overrides Sub DBSave(ByRef rows() As System.Data.DataRow)

        ' Unlike VendingLocation, no edit stamp is applied; rows go to the adapter unchanged.
        MyBase.DBSaveHandler(Globals.GlobalSettings.Database.TableAdapters.VendingLocationDetails.DataAdapter, rows)

    End Sub
#End Region

#Region "Methods"

    Public Function CopyMe() As VendingLocationDetail

        ' Copies every field, VendingLocationDetailID included, into a new row in a separate
        ' private dataset, so changes to the copy don't touch this object's row.
        Return New VendingLocationDetail With
        {
            .VendingLocationDetailID = Me.VendingLocationDetailID,
            .VendingLocationID = Me.VendingLocationID,
            .ProductID = Me.ProductID,
            .VendingRow = Me.VendingRow,
            .VendingColumn = Me.VendingColumn
        }

    End Function

#End Region

End Class


''' <summary>
''' Keeps details in its own typed dataset; Item and the enumerator make a fresh wrapper on each
''' access, sharing the row in _table.
''' </summary>
Public Class VendingLocationDetailList
    Inherits TableCollectionBase(Of VendingLocationDetail)

#Region "Declarations"
    Protected _ds As New clDatabase.dsVendingLocationDetails
    Protected _table As clDatabase.dsVendingLocationDetails.VendingLocationDetailsDataTable = _ds.VendingLocationDetails

#End Region

#Region "Constructors"

    Public Sub New()
        MyBase.New()

        ' Only the first auto-increment column is set to count down, so new rows added here get
        ' -1, -2, -3 and so on.
        For Each c As DataColumn In _ds.Tables(0).Columns
            If c.AutoIncrement Then
                c.AutoIncrementSeed = -1
                c.AutoIncrementStep = -1
                Exit For
            End If
        Next

        ' Hands the dataset and table to the base collection.
        _Baseds = _ds
        Me.Basetable = _table
    End Sub

#End Region

#Region "TableList Methods"

    Public Function NewVendingLocationDetail() As VendingLocationDetail
        ' Creating the detail on _ds puts its row straight into this list's table.
        Return New VendingLocationDetail(_ds)
    End Function

#End Region

#Region "DB methods"

    Public Enum DBFindEnum
        ByVendingLocationDetailID
        ByVendingLocationID
        ByVendingLocationDetailIDList
        ByVendingLocationIDList
    End Enum

    ''' <summary>
    ''' ClearRecords both empties the list and is passed to DBSelectQuery; the select parameters are
    ''' added to the shared database object before the query runs.
    ''' </summary>
    Public Function DBFind(ByVal ClearRecords As Boolean, ByVal DBFindType As DBFindEnum, ByVal Value As Object)
        Dim db As clDatabase.Database = Globals.GlobalSettings.Database
        Dim da As IDbDataAdapter = Globals.GlobalSettings.Database.TableAdapters.VendingLocationDetails.DataAdapter

        If ClearRecords Then
            Me.Clear()
        End If

        ' Resets the base class's row cursor so a new result is walked from the start.
        Me._iCurrentRow = 0

        Select Case DBFindType
            Case DBFindEnum.ByVendingLocationDetailID
                db.AddSelectParameter("VendingLocationDetailID", Value)
            Case DBFindEnum.ByVendingLocationDetailIDList
                db.AddSelectParameter("VendingLocationDetailID", Value, clDatabase.SearchParameter.ParamTestEnum.InList)
            Case DBFindEnum.ByVendingLocationID
                db.AddSelectParameter("VendingLocationID", Value)
                ' Parameters without a value only set ordering: ascending by VendingRow, then
                ' VendingColumn.
                db.AddSelectParameter("VendingRow", Nothing, Nothing, clDatabase.SearchParameter.OrderCriteriaEnum.Ascending)
                db.AddSelectParameter("VendingColumn", Nothing, Nothing, clDatabase.SearchParameter.OrderCriteriaEnum.Ascending)
            Case DBFindEnum.ByVendingLocationIDList
                db.AddSelectParameter("VendingLocationID", Value, clDatabase.SearchParameter.ParamTestEnum.InList)
                db.AddSelectParameter("VendingRow", Nothing, Nothing, clDatabase.SearchParameter.OrderCriteriaEnum.Ascending)
                db.AddSelectParameter("VendingColumn", Nothing, Nothing, clDatabase.SearchParameter.OrderCriteriaEnum.Ascending)
            Case Else
                ' Any value without a case fails at once, naming itself in the message.
                Throw New NotImplementedException(DBFindType.ToString)
        End Select

        db.DBSelectQuery(ClearRecords, _ds, da)

    End Function

#End Region

#Region "Methods"
    Public Enum FindEnum
        ByVendingLocationDetailID
    End Enum

    ''' <summary>
    ''' Searches only rows already in memory, not the database.
    ''' </summary>
    Public Function FindByType(ByVal FindType As FindEnum, ByVal value As Object) As VendingLocationDetail
        Dim selrows() As clDatabase.dsVendingLocationDetails.VendingLocationDetailsRow
        Select Case FindType
            Case FindEnum.ByVendingLocationDetailID
                ' The value is formatted into a DataTable filter with ToString; 42 gives
                ' "VendingLocationDetailID = 42".
                selrows = _table.Select(String.Format("VendingLocationDetailID = {0}", value.ToString))
        End Select

        ' GetUpperBound(0) is the count minus one: 0 means exactly one match, above 0 means
        ' duplicates, -1 means none.
        If selrows.GetUpperBound(0) > 0 Then
            Throw New Exception("Multiple VendingLocationDetails found with the same identifier.")
        ElseIf selrows.GetUpperBound(0) < 0 Then
            Return Nothing
        End If

        Return New VendingLocationDetail(selrows(0))
    End Function

#End Region

#Region "Build list"

    Public Enum BuildListEnum
        Products
    End Enum

    Public Function BuildList(ByVal ListType As BuildListEnum) As String
        Dim sb As New Text.StringBuilder
        ' Seeding with -1 keeps the parenthesised list valid even when empty: no rows gives
        ' "(-1)", products 5 and 9 give "(-1,5,9)".
        sb.Append("(-1")

        ' For Each goes through GetEnumerator, so an active filter limits which products appear.
        For Each rec In Me
            sb.Append(",")
            Select Case ListType
                Case BuildListEnum.Products
                    sb.Append(rec.ProductID)
                Case Else
                    Throw New NotImplementedException()
            End Select
        Next

        sb.Append(")")

        Return sb.ToString

    End Function

#End Region

#Region "Copy to list"

    Public Sub CopyToList(ByRef ReturnList As List(Of VendingLocationDetail))
        ' The caller's list is cleared first; the added wrappers share rows with this list, so
        ' editing them edits these rows.
        ReturnList.Clear()

        For Each rec In Me
            ReturnList.Add(rec)
        Next

    End Sub

#End Region

#Region "Item overrides"
    ''' <summary>
    ''' Routes the base collection's untyped indexer to the typed one.
    ''' </summary>
    Protected Overrides ReadOnly Property ChildItem(ByVal index As Integer) As Object
        Get
            Return Me.Item(index)
        End Get
    End Property

    Public ReadOnly Property Item(ByVal index As Integer) As VendingLocationDetail
        Get
            ' Unfiltered, the index is a position in _table; filtered, it is a position in
            ' FilteredRows, so the same index can name different rows.
            If Not Me._bFilterActive Then
                Dim ThisRow As clDatabase.dsVendingLocationDetails.VendingLocationDetailsRow = Me._table(index)
                Return New VendingLocationDetail(ThisRow)
            Else
                With Me.FilteredRows
                    Dim ThisRow As clDatabase.dsVendingLocationDetails.VendingLocationDetailsRow = .Item(index)
                    Dim Detail As New VendingLocationDetail(ThisRow)
                    .Item(index) = ThisRow
                    Return Detail
                End With
            End If
        End Get

    End Property

#End Region

#Region "Add/Remove methods"

    Public Overloads Overrides Sub Add(ByVal value As VendingLocationDetail)

        Dim temp As New VendingLocationDetail

        ' Compares exact runtime types, so only VendingLocationDetail itself is accepted, not a
        ' subclass.
        If value.GetType Is temp.GetType Then
            ' A row already in this table is left alone, which avoids a duplicate; a row from
            ' elsewhere is copied in by ImportRow, and the passed object keeps wrapping its
            ' original row.
            If value.DataRow.Table IsNot _table Then _table.ImportRow(value.DataRow)
        Else
            Throw New ArgumentException("Bad data type")
        End If

    End Sub

    Public Overloads Overrides Sub Remove(ByVal value As Object)
        ' DirectCast throws InvalidCastException for anything that isn't a VendingLocationDetail.
        Me.Remove(DirectCast(value, VendingLocationDetail))
    End Sub

    Public Overloads Overrides Function Remove(ByVal value As VendingLocationDetail) As Boolean
        If Me._bFilterActive Then Throw New Exception("Remove attempted with filter active")

        ' Matching is by VendingLocationDetailID, so only the first row with that ID is removed.
        For Each rw As clDatabase.dsVendingLocationDetails.VendingLocationDetailsRow In Me._table.Rows
            If rw.VendingLocationDetailID = value.VendingLocationDetailID Then
                ' Returning right after the removal stops the For Each from continuing over a
                ' changed Rows collection; Rows.Remove drops the row from the table rather than
                ' marking it Deleted.
                Me._table.Rows.Remove(rw)
                Return True
            End If
        Next

        Return False
    End Function
#End Region

#Region "Enumerators"
    Public Overloads Overrides Function GetEnumerator() As System.Collections.Generic.IEnumerator(Of VendingLocationDetail)
        ' Unlocked: reads the live list by position on each step, so the filter and sort strings
        ' are not applied here.
        Return New VendingLocationDetailEnumerator(Me._table, Me, Me._sCurrentFilter, Me._sCurrentSort, False, DataViewRowState.CurrentRows)
    End Function

    Public Overloads Overrides Function GetLockedEnumerator() As System.Collections.Generic.IEnumerator(Of VendingLocationDetail)
        ' Locked: takes a snapshot, at creation, of the rows matching the current filter, sort and
        ' CurrentRows.
        Return New VendingLocationDetailEnumerator(Me._table, Me, Me._sCurrentFilter, Me._sCurrentSort, True, DataViewRowState.CurrentRows)
    End Function


    Public Overloads Function GetLockedEnumeratorView(ByVal View As DataViewRowState) As System.Collections.Generic.IEnumerator(Of VendingLocationDetail)
        ' Works like the locked enumerator, but the caller chooses the row state, such as Added or
        ' ModifiedCurrent.
        Return New VendingLocationDetailEnumerator(Me._table, Me, Me._sCurrentFilter, Me._sCurrentSort, True, View)
    End Function

    Public Class VendingLocationDetailEnumerator
        Implements System.Collections.Generic.IEnumerator(Of VendingLocationDetail)

        ''' <summary>
        ''' Starts before the first row, so the first MoveNext moves to index 0.
        ''' </summary>
        Private _iCurrentRow As Integer = -1
        Private _ParentList As VendingLocationDetailList
        Private _Rows() As DataRow
        Private _IsLocked As Boolean

        Public Sub New(ByVal table As clDatabase.dsVendingLocationDetails.VendingLocationDetailsDataTable, ByVal ParentList As VendingLocationDetailList, ByVal filter As String, ByVal sort As String, ByVal IsLocked As Boolean, ByVal view As DataViewRowState)
            ' Only locked enumerators take a snapshot; unlocked ones leave _Rows empty and read
            ' the parent list each time.
            If IsLocked Then
                _Rows = table.Select(filter, sort, view)
                _IsLocked = True
            End If

            'link back to the list object
            _ParentList = ParentList
        End Sub


        Public ReadOnly Property Current() As VendingLocationDetail Implements System.Collections.Generic.IEnumerator(Of VendingLocationDetail).Current
            Get
                ' Each branch builds a new wrapper over the row at the current index, so two reads
                ' of Current give distinct objects over the same row.
                If _IsLocked Then
                    Dim ThisRow As clDatabase.dsVendingLocationDetails.VendingLocationDetailsRow = _Rows(Me._iCurrentRow)
                    Dim Detail As New VendingLocationDetail(ThisRow)
                    _Rows(Me._iCurrentRow) = ThisRow
                    Return Detail
                Else
                    ' Filter state is checked on every read, so switching the parent's filter
                    ' mid-loop changes what later indexes refer to.
                    If Me._ParentList.IsFilterActive Then
                        With Me._ParentList.FilteredRows
                            Dim ThisRow As clDatabase.dsVendingLocationDetails.VendingLocationDetailsRow = .Item(Me._iCurrentRow)
                            Dim Detail As New VendingLocationDetail(ThisRow)
                            .Item(Me._iCurrentRow) = ThisRow
                            Return Detail
                        End With
                    Else
                        Dim ThisRow As clDatabase.dsVendingLocationDetails.VendingLocationDetailsRow = Me._ParentList._table(Me._iCurrentRow)
                        Return New VendingLocationDetail(ThisRow)
                    End If
                End If
            End Get
        End Property

        Private ReadOnly Property ICurrent() As Object Implements System.Collections.IEnumerator.Current
            Get
                Return Me.Current
            End Get
        End Property

        Public Sub Reset() Implements System.Collections.IEnumerator.Reset
            ' Only the index moves back; a locked snapshot is kept, not retaken.
            _iCurrentRow = -1
        End Sub

        Public Function MoveNext() As Boolean Implements System.Collections.IEnumerator.MoveNext
            Me._iCurrentRow += 1
            If Me._IsLocked Then
                ' For a locked snapshot of 3 rows, calls return True for indexes 0, 1 and 2, then
                ' False at 3.
                If Me._iCurrentRow > Me._Rows.Length - 1 Then
                    Return False
                Else
                    Return True
                End If
            ElseIf Me._iCurrentRow > Me._ParentList.Count - 1 Then
                Return False
            End If

            Return True
        End Function

        Private _IsDisposed As Boolean 'To detect redundant calls

        ' IDisposable
        Protected Overridable Sub Dispose(ByVal disposing As Boolean)
            ' Nothing is held that needs releasing; the flag is simply set.
            If Not Me._IsDisposed Then
                If disposing Then
                End If
            End If
            Me._IsDisposed = True
        End Sub


#Region " IDisposable Support "
        ' Do not change or add Overridable to these methods.
        ' Put cleanup code in Dispose(ByVal disposing As Boolean) above.
        Public Sub Dispose() Implements System.IDisposable.Dispose
            Dispose(True)
        End Sub

#End Region

    End Class


#End Region

End Class

#End Region
