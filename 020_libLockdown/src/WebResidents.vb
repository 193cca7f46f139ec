' WebResident wraps one WebResidents row that records a resident's entity ID and whether it needs
' upload. WebResidentList loads those rows and exposes them as wrappers. DBFind queues a condition
' on the shared GlobalSettings.Database object and fills the list's dataset through the
' WebResidents adapter. FindByType then searches what is loaded, and BuildList and BuildListOfInt
' turn the loaded residents into their ResidentEntityID values. Validate rejects a
' ResidentEntityID below 1, and saving goes through DBSaveHandler with the WebResidents adapter.
Imports clDatabase
Imports System.Data.SqlClient
Public Class WebResident
    Inherits TableBase

    'Data for WebResident object
    Protected _row As clDatabase.dsWebResidents.WebResidentsRow
    ''' <summary>
    ''' In all three constructors NewPrep runs before the row is attached and NewPost runs after it.
    ''' </summary>
    Public Sub New()
        NewPrep()
        Dim ds As New clDatabase.dsWebResidents
        NewData(ds)
        NewPost()
    End Sub
    ''' <summary>
    ''' Wraps an existing row without copying it, so property changes write straight into that row.
    ''' </summary>
    Public Sub New(ByRef row As clDatabase.dsWebResidents.WebResidentsRow)
        NewPrep()
        _row = row
        _Baserow = _row
        NewPost()
    End Sub
    ''' <summary>
    ''' Creates a new row inside the caller's dataset; NewWebResident uses this so the row lands in
    ''' the list's own table.
    ''' </summary>
    Public Sub New(ByRef ds As clDatabase.dsWebResidents)
        NewPrep()
        NewData(ds)
        NewPost()
    End Sub
    ''' <summary>
    ''' New rows start with ResidentEntityID 0 and NeedsUpload False and are added to the table at
    ''' once. Validate rejects 0, so a caller must set a positive ResidentEntityID before saving.
    ''' </summary>
    Private Sub NewData(ByRef ds As clDatabase.dsWebResidents)
        _row = ds.WebResidents.NewWebResidentsRow
        _Baserow = _row
        _row.ResidentEntityID = 0
        _row.NeedsUpload = False
        ds.WebResidents.AddWebResidentsRow(_row)
    End Sub

    Public Property WebResidentID() As Integer
        Get
            Return _row.WebResidentID
        End Get
        Set(ByVal Value As Integer)
            _row.WebResidentID = Value
        End Set
    End Property

    Public Property ResidentEntityID() As Integer
        Get
            Return _row.ResidentEntityID
        End Get
        Set(ByVal Value As Integer)
            _row.ResidentEntityID = Value
        End Set
    End Property
    Public Property NeedsUpload() As Boolean
        Get
            Return _row.NeedsUpload
        End Get
        Set(ByVal Value As Boolean)
            _row.NeedsUpload = Value
        End Set
    End Property

    ''' <summary>
    ''' Base checks run first. Example: a row left at ResidentEntityID 0 throws ArgumentException,
    ''' while 1 or more passes.
    ''' </summary>
    Protected Overrides Sub Validate()
        MyBase.Validate()
        If _row.ResidentEntityID < 1 Then
            Throw New System.ArgumentException("You must specify a ResidentEntityID")
        End If
    End Sub
    Protected Overrides Sub DBSave(ByRef rows() As System.Data.DataRow)
        DBSaveHandler(Globals.GlobalSettings.Database.TableAdapters.WebResidents.DataAdapter, rows)
    End Sub
    ''' <summary>
    ''' Used for simulating controlled transactions.  A failure is only recognized if it was logged and completed with ErrorTransaction
    ''' </summary>
    ''' <remarks></remarks>
    Enum StepStatusEnum
        Created = 0
        BeginTransaction = 1
        FinishTransaction = 1000
        ErrorTransaction = 9999
    End Enum
End Class

''' <summary>
''' Follows the same pattern as the vendor product list, with one dataset per list and typed access
''' on top of the base class's filter and clear logic.
''' </summary>
Public Class WebResidentList
    Inherits TableCollectionBase(Of WebResident)
    Protected _ds As clDatabase.dsWebResidents
    Protected _table As clDatabase.dsWebResidents.WebResidentsDataTable

    Public Sub New()
        MyBase.New()
        _ds = New clDatabase.dsWebResidents
        _table = _ds.WebResidents
        ' Only the first auto-increment column is set to count down from -1, so locally added
        ' WebResidentID values are -1, -2 and so on.
        For Each col As System.Data.DataColumn In _ds.Tables(0).Columns
            If col.AutoIncrement = True Then
                col.AutoIncrementSeed = -1
                col.AutoIncrementStep = -1
                Exit For
            End If
        Next
        _Baseds = _ds
        Basetable = _table
    End Sub
    Enum DbFindEnum
        ''' <summary>
        ''' ByWebResidentID is 0, so the next members take 1 and 2.
        ''' </summary>
        ByWebResidentID = 0
        ByResidentEntityID
        AllPendingUploads
    End Enum
    Public Function NewWebResident() As WebResident
        Return New WebResident(_ds)
    End Function
    ''' <summary>
    ''' Clearing here depends on ClearRecords, so passing False adds the query results to rows
    ''' already loaded. An unknown type throws after any clearing has happened.
    ''' </summary>
    Public Function DBFind(ByVal ClearRecords As Boolean, ByVal DBFindType As DbFindEnum, ByVal Value As Object) As Object
        'Load the records
        Dim db As clDatabase.Database = GlobalSettings.Database
        Dim da As IDbDataAdapter = GlobalSettings.Database.TableAdapters.WebResidents.DataAdapter
        If ClearRecords Then
            Me.Clear()
        End If

        _iCurrentRow = 0

        Select Case DBFindType
            Case DbFindEnum.ByWebResidentID
                db.AddSelectParameter("WebResidentID", Value)
            Case DbFindEnum.ByResidentEntityID
                db.AddSelectParameter("ResidentEntityID", Value)
            Case DbFindEnum.AllPendingUploads
                ' Value is ignored; only rows with NeedsUpload set are requested.
                db.AddSelectParameter("NeedsUpload", 1)
            Case Else
                Throw New NotImplementedException(DBFindType.ToString)
        End Select


        ' Conditions must already be queued on the shared database object when this runs.
        db.DBSelectQuery(ClearRecords, _ds, CType(da, SqlClient.SqlDataAdapter))

    End Function
    Enum FindEnum
        ByWebResidentID
    End Enum

    ''' <summary>
    ''' Searches loaded rows only. Any second match throws, because there is no AllowMultiple
    ''' option, and no match returns Nothing.
    ''' </summary>
    Public Function FindByType(ByVal FindType As FindEnum, ByVal Value As Object) As WebResident
        Dim Rows() As clDatabase.dsWebResidents.WebResidentsRow

        Select Case FindType
            Case FindEnum.ByWebResidentID
                Rows = CType(_table.Select(String.Format("WebResidentID = {0}", Value.ToString)), clDatabase.dsWebResidents.WebResidentsRow())
        End Select

        If Rows.GetUpperBound(0) > 0 Then
            Throw New Exception("Multiple WebResidents found with the same identifier.")
        End If
        If Rows.GetUpperBound(0) < 0 Then
            'No records where found
            Return Nothing
        Else
            'Return the web resident
            Return New WebResident(Rows(0))
        End If

    End Function
    Enum BuildListEnum
        ResidentEntityID
    End Enum
    Public Function BuildList(ByVal ListType As BuildListEnum) As String
        Dim s As String
        ' The leading -1 keeps the parentheses non-empty, so no residents gives (-1) and residents
        ' 5 and 9 give (-1,5,9).
        s = "(-1"
        ' For Each uses the unlocked enumerator, so an active filter limits which residents are
        ' included.
        For Each resident As WebResident In Me
            Select Case ListType
                Case BuildListEnum.ResidentEntityID
                    s &= String.Format(",{0}", resident.ResidentEntityID)
            End Select
        Next
        s &= ")"
        Return s
    End Function
    Public Function BuildListOfInt(ByVal ListType As BuildListEnum) As List(Of Integer)
        ' Has no placeholder, so an empty list comes back when no residents are loaded.
        Dim result As New List(Of Integer)
        For Each resident As WebResident In Me
            Select Case ListType
                Case BuildListEnum.ResidentEntityID
                    result.Add(resident.ResidentEntityID)
            End Select
        Next
        Return result
    End Function

    '
    '   Collection overrides
    '
    Protected Overrides ReadOnly Property ChildItem(ByVal index As Integer) As Object
        Get
            Return Item(index)
        End Get
    End Property
    ''' <summary>
    ''' The index counts positions in FilteredRows while a filter is active and in _table otherwise,
    ''' and each get returns a new wrapper.
    ''' </summary>
    Default Public Overloads Property Item(ByVal index As Integer) As WebResident
        Get
            If Me._bFilterActive = False Then
                Dim row As clDatabase.dsWebResidents.WebResidentsRow = _table(index)
                Return New WebResident(row)
            Else
                Return New WebResident(FilteredRows(index))
            End If

        End Get
        Set(ByVal value As WebResident)
            Throw New NotImplementedException
        End Set
    End Property
    Public Overrides Sub Add(ByVal value As WebResident)
        ' t only supplies the exact WebResident type for the check, but building it also creates
        ' its own dataset and row.
        Dim t As New WebResident
        If value.GetType Is t.GetType Then
            ' Rows from another table are copied in with ImportRow; rows already in _table are
            ' left alone so they are not added twice.
            If value.DataRow.Table IsNot _table Then _table.ImportRow(value.DataRow)
        Else
            Throw New ArgumentException("Bad data type")
        End If
    End Sub
    Public Overrides Sub Remove(ByVal value As Object)
        Me.Remove(CType(value, WebResident))
    End Sub
    Public Overrides Function Remove(ByVal value As WebResident) As Boolean
        ' Removal is refused while a filter is active.
        If _bFilterActive = True Then
            Throw New System.Exception("Remove attempted with filter active")
        End If
        ' Removes only the first row whose WebResidentID matches, and returns at once so the
        ' changed collection is not stepped again.
        For Each residentRow As clDatabase.dsWebResidents.WebResidentsRow In _table.Rows
            If residentRow.WebResidentID = value.WebResidentID Then
                _table.Rows.Remove(residentRow)
                Return True
            End If
        Next
        Return False
    End Function
    '
    '   Enumerator support
    '
    Public Overrides Function GetEnumerator() As System.Collections.Generic.IEnumerator(Of WebResident)
        ' Unlocked, so it reads the parent live by index and ignores the filter and sort passed
        ' in.
        Return New WebResidentEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, False, DataViewRowState.CurrentRows)
    End Function
    Public Overrides Function GetLockedEnumerator() As System.Collections.Generic.IEnumerator(Of WebResident)
        Return New WebResidentEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, True, DataViewRowState.CurrentRows)
    End Function
    ''' <summary>
    ''' Takes the snapshot with the given row state instead of current rows; for example,
    ''' DataViewRowState.Added returns only rows added since changes were last accepted.
    ''' </summary>
    Public Function GetLockedEnumeratorView(ByVal View As DataViewRowState) As System.Collections.Generic.IEnumerator(Of WebResident)
        Return New WebResidentEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, True, View)
    End Function

    Public Class WebResidentEnumerator
        Implements IEnumerator(Of WebResident)
        Private _iCurrentRow As Integer = -1
        Private _ParentList As WebResidentList
        Private _Rows() As DataRow
        Private _IsLocked As Boolean
        Sub New(ByVal table As clDatabase.dsWebResidents.WebResidentsDataTable, ByVal ParentList As WebResidentList, ByVal filter As String, ByVal sort As String, ByVal IsLocked As Boolean, ByVal view As DataViewRowState)
            If IsLocked = True Then
                ' Filter, sort and row state are applied once here. Unlocked enumerators leave
                ' _Rows unset and never read it.
                _Rows = table.Select(filter, sort, view)
                _IsLocked = True
            End If
            _ParentList = ParentList
        End Sub
        Public ReadOnly Property Current() As WebResident Implements IEnumerator(Of WebResident).Current
            Get
                ' Locked reads the snapshot; unlocked reads the parent's filtered rows or table at
                ' the current position.
                If _IsLocked = True Then
                    Dim row As clDatabase.dsWebResidents.WebResidentsRow = _Rows(_iCurrentRow)
                    Return New WebResident(row)
                Else
                    If _ParentList.IsFilterActive = True Then
                        Dim row As clDatabase.dsWebResidents.WebResidentsRow = _ParentList.FilteredRows(_iCurrentRow)
                        Return New WebResident(row)
                    Else
                        Dim row As clDatabase.dsWebResidents.WebResidentsRow = _ParentList._table(_iCurrentRow)
                        Return New WebResident(row)
                    End If
                End If
            End Get
        End Property

        Private ReadOnly Property Current1() As Object Implements System.Collections.IEnumerator.Current
            Get
                Return Current
            End Get
        End Property

        Public Sub Reset() Implements System.Collections.IEnumerator.Reset
            _iCurrentRow = -1
        End Sub

        Public Function MoveNext() As Boolean Implements System.Collections.IEnumerator.MoveNext
            _iCurrentRow += 1
            If _IsLocked = True Then
                ' Locked stops after the last snapshot row. Unlocked stops at the parent's Count,
                ' checked again on each call.
                If _iCurrentRow > (_Rows.Length - 1) Then
                    Return False
                Else
                    Return True
                End If
            Else
                If _iCurrentRow > (_ParentList.Count - 1) Then
                    Return False
                Else
                    Return True
                End If
            End If
        End Function
    
    #Region "IDisposable Support"
    Private disposedValue As Boolean ' To detect redundant calls

        ''' <summary>
        ''' Nothing is held to release; disposedValue only records that Dispose has run.
        ''' </summary>
        Protected Overridable Sub Dispose(ByVal disposing As Boolean)
            If Not disposedValue Then
                If disposing Then
                End If
            End If
            disposedValue = True
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Dispose(True)
        End Sub
    #End Region

    End Class
End Class
