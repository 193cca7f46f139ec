' Wraps the rows of the FileTransfers table in a dsFileTransfers dataset as FileTransfer objects.
' DBFind loads rows from the database, and Find searches rows that are already loaded. Item, Find
' and the enumerator each build a new FileTransfer around a row on every access. Enumeration
' either reads the parent list by index as it goes or, when locked, takes a snapshot of the
' matching rows up front.
Imports clDatabase

Public Class FileTransferList
    Inherits TableCollectionBase(Of FileTransfer)

#Region "Declares, Enums and Properties"

    Public Enum DBFindEnum
        ByID = 1
        All = 2
        ByType = 3
        Top100PendingTransferring = 4
    End Enum

    Public Enum FindEnum
        ByID = 1
        ByName = 2
    End Enum

    Protected _ds As dsFileTransfers
    Protected _table As dsFileTransfers.FileTransfersDataTable

#End Region 'Declares, Enums and Properties

#Region "Constructors"

    Public Sub New()
        _ds = New dsFileTransfers
        _table = _ds.FileTransfers

        ' New rows count down from -1 until the database assigns their IDs
        For Each column As DataColumn In _ds.Tables(0).Columns
            If column.AutoIncrement Then
                column.AutoIncrementSeed = -1
                column.AutoIncrementStep = -1
                ' Only the first auto-increment column gets the negative seed and step.
                Exit For
            End If
        Next

        ' Passes this same dataset and table to the base class fields, so both work on one set of
        ' rows.
        _Baseds = _ds
        Basetable = _table
    End Sub

#End Region 'Constructors

#Region "Functions (9)"

    Public Function NewFileTransfer() As FileTransfer
        Return New FileTransfer(_ds)
    End Function

    ''' <summary>
    ''' When ClearRecords is True, the loaded rows are dropped and the position is reset before the
    ''' query runs. The same flag is also passed on to DBSelectQuery.
    ''' </summary>
    Public Function DBFind(ByVal ClearRecords As Boolean, ByVal Type As FileTransferList.DBFindEnum, ByVal Value As Object) As Object
        With Globals.GlobalSettings.Database
            Dim da As IDbDataAdapter = Globals.GlobalSettings.Database.TableAdapters.FileTransfers.DataAdapter
            If ClearRecords Then
                Clear()
                _iCurrentRow = 0
            End If
            Select Case Type

                Case DBFindEnum.ByID
                    .DBSelectQuery(ClearRecords, _ds, da, "FileTransferID", Value, 1)

                Case DBFindEnum.All
                    .DBSelectQuery(ClearRecords, _ds, da, "FileTransferID", 0, 3)

                Case DBFindEnum.ByType
                    .DBSelectQuery(ClearRecords, _ds, da, "Type", Value, 1)

                Case DBFindEnum.Top100PendingTransferring

                    ' Adds a select group and two Type parameters, one for Pending and one for
                    ' Transferring, and then a TransferTime parameter. These are set on the shared
                    ' Database object before the DBSelectQuery overload below is called with 100
                    ' as its last argument.
                    .AddSelectGroup(1, 0, 1)
                    .AddSelectParameter("Type", FileTransfer.FileTransferType.Pending, 1, 0, False, 1)
                    .AddSelectParameter("Type", FileTransfer.FileTransferType.Transferring, 1, 0, False, 1)

                    .AddSelectParameter("TransferTime", 0, 0, 1, False, 0)

                    .DBSelectQuery(ClearRecords, _ds, da, 100)

            End Select
        End With
    End Function

    ''' <summary>
    ''' Searches only rows already in the table. ByID puts Value into the expression without quotes,
    ''' so it needs a numeric value. ByName doubles any single quote, so O'Brien becomes 'O''Brien'.
    ''' </summary>
    Public Function Find(ByVal Type As FindEnum, ByVal Value As Object) As FileTransfer
        Dim rows() As dsFileTransfers.FileTransfersRow
        Select Case Type
            Case FindEnum.ByID
                rows = _table.Select("FileTransferID = " & Value)
            Case FindEnum.ByName
                rows = _table.Select("Name = '" & Replace(CStr(Value), "'", "''") & "'")
        End Select
        ' GetUpperBound(0) is the match count minus one. A result of 0 means exactly one match, -1
        ' means none, and anything higher means duplicates.
        If rows.GetUpperBound(0) > 0 Then
            Throw New Exception("Multiple FileTransfers found with the same identifier.")
        ElseIf rows.GetUpperBound(0) < 0 Then
            Return Nothing
        Else
            Return New FileTransfer(rows(0))
        End If
    End Function

#End Region 'Functions

#Region "Item (1)"

    Protected Overrides ReadOnly Property ChildItem(ByVal index As Integer) As Object
        Get
            Return Me.Item(index)
        End Get
    End Property

    ''' <summary>
    ''' The index points into the filtered rows when a filter is active and into the whole table
    ''' otherwise. Each read returns a new wrapper, so two reads of the same index give different
    ''' objects over the same row.
    ''' </summary>
    Public Overloads Property Item(ByVal index As Integer) As FileTransfer
        Get
            If _bFilterActive = False Then
                Return New FileTransfer(_table(index))
            Else
                Return New FileTransfer(FilteredRows(index))
            End If
        End Get
        Set(ByVal Value As FileTransfer)
            Throw New Exception("Item Set NOT IMPLEMENTED")
        End Set
    End Property

#End Region 'Item

#Region "Methods (3)"

    Public Overrides Sub Add(ByVal value As FileTransfer)
        ' The exact type check rejects subclasses of FileTransfer.
        If value.GetType Is GetType(FileTransfer) Then
            _table.AddFileTransfersRow(value.DataRow)
        Else
            Throw New Exception("Bad data type")
        End If
    End Sub

    Public Overrides Sub Remove(ByVal value As Object)
        Remove(DirectCast(value, FileTransfer))
    End Sub

    ''' <summary>
    ''' Scans the whole table for the first row with a matching FileTransferID and returns False if
    ''' none is found.
    ''' </summary>
    Public Overrides Function Remove(ByVal value As FileTransfer) As Boolean
        If _bFilterActive Then
            Throw New Exception("Remove attempted with filter active")
        End If

        Dim dr As dsFileTransfers.FileTransfersRow
        Dim found As Boolean

        For Each dr In _table.Rows
            If dr.FileTransferID = value.FileTransferID Then
                found = True
                Exit For
            End If
        Next
        If found Then
            ' The row is removed after the loop ends, so the Rows collection is not changed while
            ' For Each is walking it.
            _table.Rows.Remove(dr)
        End If
        Return found
    End Function

#End Region 'Methods

#Region "Enumerators"

    Public Overrides Function GetEnumerator() As IEnumerator(Of FileTransfer)
        Return New FileTransferEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, False, DataViewRowState.CurrentRows)
    End Function

    Public Overrides Function GetLockedEnumerator() As IEnumerator(Of FileTransfer)
        Return New FileTransferEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, True, DataViewRowState.CurrentRows)
    End Function

    ''' <summary>
    ''' The caller picks which row states to visit, for example DataViewRowState.Deleted.
    ''' </summary>
    Public Function GetLockedEnumeratorView(ByVal View As DataViewRowState) As IEnumerator
        Return New FileTransferEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, True, View)
    End Function

    Public Class FileTransferEnumerator
        Implements IEnumerator(Of FileTransfer)

        Private _iCurrentRow As Integer
        Private _ParentList As FileTransferList
        Private _rows As List(Of DataRow)
        Private _IsLocked As Boolean

        Public Sub Dispose() Implements System.IDisposable.Dispose

        End Sub

        ''' <summary>
        ''' Only a locked enumerator uses filter, sort and View, taking a snapshot with
        ''' table.Select. An unlocked one ignores them and reads the parent list live.
        ''' </summary>
        Public Sub New(ByVal table As dsFileTransfers.FileTransfersDataTable, ByVal ParentList As FileTransferList, ByVal filter As String, ByVal sort As String, ByVal IsLocked As Boolean, ByVal View As DataViewRowState)
            _iCurrentRow = -1
            If IsLocked Then
                _rows = New List(Of DataRow)(table.Select(filter, sort, View))
                _IsLocked = IsLocked
            End If
            _ParentList = ParentList
        End Sub

        Private ReadOnly Property Current1() As Object Implements System.Collections.IEnumerator.Current
            Get
                Return Current
            End Get
        End Property

        Public ReadOnly Property Current As FileTransfer Implements IEnumerator(Of FileTransfer).Current
            Get
                If _IsLocked Then
                    ' A locked enumerator reads its snapshot, so rows added or removed after it
                    ' was built don't shift it.
                    Return New FileTransfer(_rows(_iCurrentRow))
                Else
                    If _ParentList.IsFilterActive Then
                        Return New FileTransfer(_ParentList.FilteredRows(_iCurrentRow))
                    Else
                        Return New FileTransfer(_ParentList._table(_iCurrentRow))
                    End If
                End If
            End Get
        End Property

        Public Function MoveNext() As Boolean Implements System.Collections.IEnumerator.MoveNext
            _iCurrentRow += 1
            If _IsLocked Then
                If _iCurrentRow > _rows.Count - 1 Then Return False
            Else
                ' An unlocked enumerator checks the parent's Count on every step, so changes to
                ' the table during iteration change how many rows it visits.
                If _iCurrentRow > _ParentList.Count - 1 Then Return False
            End If
            Return True
        End Function

        Public Sub Reset() Implements System.Collections.IEnumerator.Reset
            _iCurrentRow = -1
        End Sub

    End Class

#End Region 'Enumerators

End Class
