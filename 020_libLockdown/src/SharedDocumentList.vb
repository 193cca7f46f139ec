' A DataSet-backed list of shared document records, handed out as SharedDocument wrappers. DBFind
' empties the list and fills the typed dataset through the global Database, using one search
' criterion, or two ANDed ones for name and type. Item and both enumerators wrap rows on demand.
' They read the full table, or the base class's FilteredRows when a filter is active. The locked
' enumerator instead takes a filtered, sorted snapshot when it is created. Add and Remove work
' only on the unfiltered table.
Imports clDatabase
Imports log4net
Imports libDebitCards


Public Class SharedDocumentList
    Inherits TableCollectionBase(Of SharedDocument)

    Protected _ds As dsSharedDocuments
    Protected _table As dsSharedDocuments.SharedDocumentsDataTable

    Sub New()
        'Set up the data structures
        _ds = New dsSharedDocuments
        _table = _ds.SharedDocuments

        'Set up the autoincrement values
        For Each col As DataColumn In _ds.Tables(0).Columns
            If col.AutoIncrement Then
                col.AutoIncrementSeed = -1
                col.AutoIncrementStep = -1
                Exit For
            End If
        Next

        ' Handed to the base class so that it works on the same dataset and table as this list.
        _Baseds = _ds
        Basetable = _table
    End Sub

    Public Function NewSharedDocument() As SharedDocument
        Return New SharedDocument(_ds)
    End Function

    'Queries
    Public Enum DBDeleteEnum
        ByID = 1
        All = 2
    End Enum
    Public Enum DBFindEnum
        ByID = 1
        All = 2
        ByUserID = 4
        ByName = 5
        ByExpired = 6
        ByNameAndType = 7
    End Enum
    ''' <summary>
    ''' Packs the name first and the type second, because the ByNameAndType case of DBFind reads
    ''' Value(0) and Value(1) in that order.
    ''' </summary>
    Public Sub DBFindByNameAndType(ByVal Name As String, ByVal Type As SharedDocument.FileTypes)
        Dim typeEnum As Integer = DBFindEnum.ByNameAndType
        Dim params As List(Of Object) = New List(Of Object)
        params.Add(Name)
        params.Add(Type)
        DBFind(typeEnum, params)
    End Sub
    ''' <summary>
    ''' Empties the list and resets the base class's current row before querying, so results replace
    ''' earlier ones rather than adding to them. What Value means depends on Type; All and ByExpired
    ''' ignore it. A Type with no case below loads nothing and leaves the list empty.
    ''' </summary>
    Public Sub DBFind(ByVal Type As DBFindEnum, ByVal Value As Object)
        Dim db As Database = GlobalSettings.Database
        Dim da = GlobalSettings.Database.TableAdapters.SharedDocuments.DataAdapter

        Me.Clear()
        _iCurrentRow = 0
        Select Case Type
            Case DBFindEnum.ByID
                db.DBSelectQuery(True, _ds, da, "DocumentID", Value, SearchParameter.ParamTestEnum.Equal)
            Case DBFindEnum.ByUserID
                db.DBSelectQuery(True, _ds, da, "CreatedBy", Value, SearchParameter.ParamTestEnum.Equal)
            Case DBFindEnum.All
                ' All is expressed as DocumentID not equal to 0.
                db.DBSelectQuery(True, _ds, da, "DocumentID", "0", SearchParameter.ParamTestEnum.NotEqual)
            Case DBFindEnum.ByName
                db.DBSelectQuery(True, _ds, da, "DocumentName", Value, SearchParameter.ParamTestEnum.Equal)
            Case DBFindEnum.ByExpired
                ' Selects rows whose ExpirationDate is later than the moment of the call.
                db.DBSelectQuery(True, _ds, da, "ExpirationDate", Date.Now, SearchParameter.ParamTestEnum.GreaterThan)
            Case DBFindEnum.ByNameAndType
                ' Group 1 is created with an AND operation, and both parameters are placed in it
                ' before the select that uses them runs.
                db.AddSelectGroup(1, 0, SearchParameterGroup.LogicalOperationEnum.AndOperation)
                db.AddSelectParameter("DocumentName", Value(0), SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 1)
                db.AddSelectParameter("FileType", Value(1), SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 1)
                db.DBSelectQuery(True, _ds, da)
        End Select
    End Sub

    Protected Overrides ReadOnly Property ChildItem(ByVal index As Integer) As Object
        Get
            Return Item(index)
        End Get
    End Property

    ''' <summary>
    ''' Each read builds a new SharedDocument over the row. It indexes FilteredRows when a filter is
    ''' active and the raw table otherwise. Assigning through the indexer always throws.
    ''' </summary>
    Default Public Shadows Property Item(ByVal index As Integer) As SharedDocument
        Get
            If Not _bFilterActive Then
                Return New SharedDocument(_table(index))
            Else
                Return New SharedDocument(FilteredRows(index))
            End If
        End Get
        Set(ByVal Value As SharedDocument)
            Throw New Exception("Item Set NOT IMPLEMENTED")
        End Set
    End Property


    Public Overrides Sub Add(ByVal value As SharedDocument)
        ' Requires an exact type match, so subclasses of SharedDocument are rejected.
        If value.GetType Is GetType(SharedDocument) Then
            _table.AddSharedDocumentsRow(value.DataRow)
        Else
            Throw New Exception("Bad data type")
        End If
    End Sub

    Public Overrides Sub Remove(ByVal value As Object)
        Remove(CType(value, SharedDocument))
    End Sub

    ''' <summary>
    ''' Removes every row with the document's DocumentID and returns True if at least one was
    ''' removed. Matches are gathered first and removed afterwards, because changing the Rows
    ''' collection while For Each walks it would break the loop.
    ''' </summary>
    Public Overrides Function Remove(ByVal value As SharedDocument) As Boolean
        If _bFilterActive Then
            Throw New Exception("Remove attempted with filter active")
        End If
        Dim rows As List(Of dsSharedDocuments.SharedDocumentsRow) = New List(Of dsSharedDocuments.SharedDocumentsRow)

        For Each row As dsSharedDocuments.SharedDocumentsRow In _table.Rows
            If row.DocumentID = value.DocumentID Then
                rows.Add(row)
            End If
        Next

        rows.ForEach(Sub(row)
                         _table.Rows.Remove(row)
                     End Sub)

        Return rows.Count > 0
    End Function


    Public Overrides Function GetEnumerator() As System.Collections.Generic.IEnumerator(Of SharedDocument)
        Return New SharedDocumentEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, False)

    End Function
    Public Overrides Function GetLockedEnumerator() As IEnumerator(Of SharedDocument)
        Return New SharedDocumentEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, True)

    End Function

    ''' <summary>
    ''' In unlocked mode the enumerator reads live from the parent on each Current call, so rows
    ''' added or removed during a loop shift what is seen. In locked mode it walks a fixed row list.
    ''' </summary>
    Public Class SharedDocumentEnumerator
        Implements System.Collections.Generic.IEnumerator(Of SharedDocument)

        Private _iCurrentRow As Integer = -1
        Dim _ParentList As SharedDocumentList
        Dim _rows As List(Of DataRow)
        Dim _IsLocked As Boolean

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub

        'Enumerators in VB were a pain.  Implementing IENumerable requires two identical Current properties. One to override the Object, the other to show the class type
        Sub New(ByVal table As dsSharedDocuments.SharedDocumentsDataTable, ByVal ParentList As SharedDocumentList, ByVal filter As String, ByVal sort As String, ByVal IsLocked As Boolean)
            ' Only locked mode uses filter and sort, taking its rows from table.Select at
            ' construction; unlocked mode ignores both.
            If IsLocked Then
                _rows = New List(Of DataRow)(table.Select(filter, sort))
                _IsLocked = IsLocked
            End If
            _ParentList = ParentList
        End Sub

        Private ReadOnly Property IEnumerator_Current() As Object Implements System.Collections.IEnumerator.Current
            Get
                Return Current
            End Get
        End Property

        Public ReadOnly Property Current() As SharedDocument Implements System.Collections.Generic.IEnumerator(Of SharedDocument).Current
            Get
                If _IsLocked Then
                    Return New SharedDocument(_rows(_iCurrentRow))
                Else
                    If _ParentList.IsFilterActive Then
                        Return New SharedDocument(_ParentList.FilteredRows(_iCurrentRow))
                    Else
                        Return New SharedDocument(_ParentList._table(_iCurrentRow))
                    End If
                End If
            End Get
        End Property

        ''' <summary>
        ''' The index starts at -1, so the first call moves to 0. With three rows, calls return
        ''' True, True, True, then False once the index reaches 3. Unlocked mode checks against the
        ''' parent's Count.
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
        ''' Back to -1, so the next MoveNext lands on the first row again.
        ''' </summary>
        Public Sub Reset() Implements System.Collections.IEnumerator.Reset
            _iCurrentRow = -1
        End Sub

    End Class
End Class
