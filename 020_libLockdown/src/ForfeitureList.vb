' Holds forfeiture records in a typed dataset and hands that dataset and its table to the base
' collection, which exposes the rows as Forfeiture objects. DBFind fills the dataset through the
' database adapter, and enumeration then wraps each row in a new Forfeiture. The unlocked
' enumerator reads the live table, or the parent's filtered rows, by position. The locked
' enumerator reads a snapshot taken when enumeration starts. BuildForfeitureIDList walks the
' collection to turn the loaded IDs into a parenthesized text list.
Imports clDatabase.dsForfeitures
Imports System.Data.SqlClient
Imports clDatabase.modDatabaseUtility
Imports libCommonControls

Public Class ForfeitureList
    Inherits TableCollectionBase(Of Forfeiture)

    ''' <summary>
    ''' One dataset per list. _table points into it, and the constructor passes both to the base
    ''' class so base members work on the same rows.
    ''' </summary>
    Protected _ds As clDatabase.dsForfeitures = New clDatabase.dsForfeitures
    Protected _table As clDatabase.dsForfeitures.ForfeituresDataTable = _ds.Forfeitures

    Public Sub New()
        MyBase.New()

        'Find the identity column and set the seed and step to -1
        Dim C As DataColumn
        ' Only the first auto-increment column of the first table is changed. With seed and step
        ' set to -1, rows added locally get IDs -1, -2, -3 and so on, in insertion order.
        For Each C In _ds.Tables(0).Columns
            If C.AutoIncrement Then
                C.AutoIncrementSeed = -1
                C.AutoIncrementStep = -1
                Exit For
            End If
        Next
        '   Assign a reference to our base database...
        _Baseds = _ds

        '   ...and a reference to our base table
        Basetable = _table
    End Sub

    ''' <summary>
    ''' Adds search parameters to the shared Database object, then runs the select into _ds; the
    ''' parameters must be added before DBSelectQuery for the query to use them. All selects every
    ''' row whose ForfeitureID is not 0 and always passes True for clearing, whatever ClearRecords
    ''' says. BetweenDates includes both bounds. Value1 is used only by ByForfeitureID.
    ''' </summary>
    Public Function DBFind(ByVal ClearRecords As Boolean, ByVal Type As DBFindEnum, Optional ByVal Value1 As Object = Nothing,
                           Optional ByVal StartDate As Date = #1/1/1900#, Optional ByVal EndDate As Date = #1/1/1900#)
        Dim D As clDatabase.Database = Globals.GlobalSettings.Database
        Dim Adapter As IDbDataAdapter = Globals.GlobalSettings.Database.TableAdapters.Forfeitures.DataAdapter

        Select Case Type
            Case DBFindEnum.All
                D.DBSelectQuery(True, _ds, Adapter, "ForfeitureID", "0", clDatabase.SearchParameter.ParamTestEnum.NotEqual)
            Case DBFindEnum.BetweenDates
                D.AddSelectParameter("ForfeitureDate", StartDate, clDatabase.SearchParameter.ParamTestEnum.GreaterThanOrEqual)
                D.AddSelectParameter("ForfeitureDate", EndDate, clDatabase.SearchParameter.ParamTestEnum.LessThanOrEqual)
                D.DBSelectQuery(ClearRecords, _ds, Adapter)
            Case DBFindEnum.ByForfeitureID
                D.AddSelectParameter("ForfeitureID", Value1, clDatabase.SearchParameter.ParamTestEnum.Equal)
                D.DBSelectQuery(ClearRecords, _ds, Adapter)
        End Select
    End Function

    ''' <summary>
    ''' DirectCast hands the object to the typed Remove overload; anything that is not a Forfeiture
    ''' throws InvalidCastException.
    ''' </summary>
    Public Overrides Sub Remove(ByVal value As Object)
        Remove(DirectCast(value, Forfeiture))
    End Sub

    ''' <summary>
    ''' Starts with -1 so the result is never a bare "()". Loaded IDs 5 and 9 give "(-1,5,9)", and
    ''' an empty collection gives "(-1)". The method enumerates through GetEnumerator, so an active
    ''' filter limits which IDs appear.
    ''' </summary>
    Public Function BuildForfeitureIDList() As String
        BuildForfeitureIDList = "(-1"
        Dim F As Forfeiture
        For Each F In Me
            BuildForfeitureIDList += "," & F.ForfeitureID
        Next
        BuildForfeitureIDList += ")"
    End Function

    Public Overrides Function GetEnumerator() As System.Collections.Generic.IEnumerator(Of Forfeiture)
        ' Reads rows by position from the live table while iterating, so rows added or removed
        ' during the loop change what later positions return.
        Return New ForfeituresEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, False)
    End Function

    Public Overrides Function GetLockedEnumerator() As System.Collections.Generic.IEnumerator(Of Forfeiture)
        ' Copies the matching rows up front, so the set and order the loop sees stay fixed even if
        ' the table changes.
        Return New ForfeituresEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, True)
    End Function

    Public Class ForfeituresEnumerator
        Implements IEnumerator(Of Forfeiture)
        ''' <summary>
        ''' Starts before the first row, so MoveNext must be called once before Current is read.
        ''' </summary>
        Private _iCurrentRow As Integer = -1
        Private _ParentList As ForfeitureList
        Private _rows As List(Of DataRow)
        Private _IsLocked As Boolean

        Public Sub Dispose() Implements IDisposable.Dispose
            'Nothing to dispose
        End Sub


        Public Sub New(ByVal table As clDatabase.dsForfeitures.ForfeituresDataTable,
                               ByVal ParentList As ForfeitureList,
                               ByVal filter As String,
                               ByVal sort As String,
                               ByVal IsLocked As Boolean)
            If IsLocked Then
                'Make a copy of the rows to return
                _rows = New List(Of DataRow)(table.Select(filter, sort, DataViewRowState.CurrentRows))

                _IsLocked = IsLocked
            End If
            _ParentList = ParentList
        End Sub

        Private ReadOnly Property CurrentIterator() As Object Implements IEnumerator.Current
            Get
                Return Current
            End Get
        End Property

        ''' <summary>
        ''' Each read builds a new Forfeiture around the row at the cursor, so two reads of Current
        ''' return different wrapper objects for the same row.
        ''' </summary>
        Public ReadOnly Property Current() As Forfeiture Implements IEnumerator(Of Forfeiture).Current
            Get
                Dim newItem As ForfeituresRow
                If _IsLocked Then
                    newItem = _rows(_iCurrentRow)
                    Current = New Forfeiture(newItem)
                    _rows(_iCurrentRow) = newItem
                Else
                    ' The filter state is checked on every read, so the row source follows
                    ' IsFilterActive as it stands at that moment.
                    If _ParentList.IsFilterActive Then
                        newItem = _ParentList.FilteredRows(_iCurrentRow)
                        Current = New Forfeiture(newItem)
                        _ParentList.FilteredRows(_iCurrentRow) = newItem
                    Else
                        newItem = _ParentList._table(_iCurrentRow)
                        Current = New Forfeiture(newItem)
                    End If
                End If
            End Get
        End Property

        Public Function MoveNext() As Boolean Implements IEnumerator.MoveNext
            _iCurrentRow += 1

            'See if we're locked and if the current pointer is past the last row (the number of rows is one less because of zero-base collections!)
            If _IsLocked Then MoveNext = (_iCurrentRow <= (_rows.Count - 1)) Else MoveNext = _iCurrentRow <= (_ParentList.Count - 1)
        End Function

        ''' <summary>
        ''' Rewinds to before the first row; a locked enumerator keeps its original snapshot rather
        ''' than re-reading the table.
        ''' </summary>
        Public Sub Reset() Implements IEnumerator.Reset
            _iCurrentRow = -1 'Start the pointer again
        End Sub
    End Class

    Public Enum DBFindEnum
        All
        BetweenDates
        ByForfeitureID
    End Enum

End Class
