''' <summary>
''' List of kiosk transaction bond relationships backed by one private dataset. Items are fresh
''' wrappers built on each access.
''' </summary>
Public Class KioskTransactionBondRelationshipList
    Inherits TableCollectionBase(Of KioskTransactionBondRelationship)

    Protected _ds As clDatabase.dsKioskTransactionBondRelationships
    Protected _table As clDatabase.dsKioskTransactionBondRelationships.KioskTransactionBondRelationshipsDataTable

    '*** Standard constructors for when the base dataset and table already exist
    '*** These typically get used to add individual objects to the database

    Public Sub New()
        '*** Initialize our data

        _ds = New clDatabase.dsKioskTransactionBondRelationships
        _table = _ds.KioskTransactionBondRelationships

        '*** Look thru our table and find AutoIncrement fields
        Dim Column As DataColumn
        For Each Column In _ds.Tables(0).Columns
            If Column.AutoIncrement = True Then
                '*** Set them to negative so they don't conflict with existing data
                Column.AutoIncrementSeed = -1
                ' New rows get -1, -2, -3 and so on, so they stay apart from positive database IDs
                ' until saved.
                Column.AutoIncrementStep = -1
                ' Stops after the first AutoIncrement column, so any further one keeps its
                ' original seed and step.
                Exit For
            End If
        Next

        '*** Prep our Systems.Collections.CollectionBase to use our data
        _Baseds = _ds
        Basetable = _table
    End Sub

    Public Function NewAutoOffsitBackup() As KioskTransactionBondRelationship
        Return New KioskTransactionBondRelationship(_ds, Me)
    End Function

    Public Function Find(ByVal Type As FindEnum, ByVal Value As Object) As KioskTransactionBondRelationship
        Return Nothing
    End Function

    '*** Type can apply to just one criteria or to several.
    '*** Once again, eliminate what you don't need.
    Public Enum DBFindEnum
        ByKioskTransactionID
    End Enum

    ''' <summary>
    ''' Loads rows matching Value into this list's dataset. Only ByKioskTransactionID is handled;
    ''' anything else throws NotImplementedException with the type's name.
    ''' </summary>
    Public Overloads Function DBFind(ByVal ClearRecords As Boolean, _
            ByVal DBFindType As DBFindEnum, _
            ByVal Value As Object _
            ) _
            As Object
        Dim Database As clDatabase.Database = Globals.GlobalSettings.Database
        Dim da As IDbDataAdapter = Globals.GlobalSettings.Database.TableAdapters.KioskTransactionBondRelationships.DataAdapter
        ' Without ClearRecords, the loaded rows join those already held.
        If ClearRecords Then
            Clear()
        End If
        _iCurrentRow = 0

        Select Case DBFindType
            Case DBFindEnum.ByKioskTransactionID
                ' The parameter must be on the shared Database object before DBSelectQuery runs.
                Database.AddSelectParameter("KioskTransactionID", Value)
            Case Else
                Throw New NotImplementedException(DBFindType.ToString)
        End Select

        Database.DBSelectQuery(ClearRecords, _ds, da)

    End Function

#Region " Standard Code "

    Public Enum FindEnum
        Undefinded
    End Enum

    Overloads Protected Overrides ReadOnly Property ChildItem(ByVal index As Integer) As Object
        Get
            Return Item(index)
        End Get
    End Property

    Overloads Public Property Item(ByVal index As Integer) As KioskTransactionBondRelationship
        Get
            ' With a filter active, index counts within FilteredRows, not the whole table.
            If Not _bFilterActive Then
                Dim row As clDatabase.dsKioskTransactionBondRelationships.KioskTransactionBondRelationshipsRow = _table.Item(index)
                Return New KioskTransactionBondRelationship(row)
            Else
                Dim rows As List(Of DataRow) = FilteredRows
                Dim row As clDatabase.dsKioskTransactionBondRelationships.KioskTransactionBondRelationshipsRow = rows(index)
                Dim o As New KioskTransactionBondRelationship(row)
                rows(index) = row
                Return o
            End If
        End Get
        Set(ByVal Value As KioskTransactionBondRelationship)
            '*** See note below.
            '*** This Set mechanism should ALWAYS be disabled unless it copys the underlying values
            '   into the table - simply replacing row is not acceptable.
            Throw New System.NotImplementedException
        End Set
    End Property

    Public Overrides Sub Add(ByVal value As KioskTransactionBondRelationship)
        '*** Verify that value is a generic
        Dim i As New KioskTransactionBondRelationship
        ' Exact type match, so a subclass is rejected. The probe instance builds its row in its
        ' own new dataset and is used only for its type. A row of another table is copied in; a
        ' row of this list's table is already in it.
        If value.GetType Is i.GetType Then
            If value.DataRow.RowState = DataRowState.Detached Then
                _table.AddKioskTransactionBondRelationshipsRow(value.DataRow)
            ElseIf value.DataRow.Table IsNot _table Then
                _table.ImportRow(value.DataRow)
            End If
        Else
            Throw New ArgumentException("Bad data type")
        End If
    End Sub

    Public Overloads Overrides Sub Remove(ByVal value As Object)
        Remove(CType(value, KioskTransactionBondRelationship))
    End Sub

    Public Overloads Overrides Function Remove(ByVal value As KioskTransactionBondRelationship) As Boolean
        ' Index-based removal would not match the filtered view, so removal is refused while a
        ' filter is on.
        If _bFilterActive Then
            Throw New Exception("Remove attempted with filter active")
        End If

        Dim Row As clDatabase.dsKioskTransactionBondRelationships.KioskTransactionBondRelationshipsRow
        For Each Row In _table.Rows
            ' Matches on the identity ID, which is negative for rows created here and not yet
            ' saved.
            If Row.KioskTransactionBondRelationhipID = value.KioskTransactionBondRelationhipID Then
                ' Return stops the loop from going on over a collection it has just changed.
                ' Rows.Remove drops the row from the table rather than marking it Deleted.
                _table.Rows.Remove(Row)
                Return True
            End If
        Next
        Return False
    End Function

    Public Overrides Function GetEnumerator() As System.Collections.Generic.IEnumerator(Of KioskTransactionBondRelationship)
        Return New KioskTransactionBondRelationshipEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, False, DataViewRowState.CurrentRows)
    End Function

    Public Overrides Function GetLockedEnumerator() As System.Collections.Generic.IEnumerator(Of KioskTransactionBondRelationship)
        Return New KioskTransactionBondRelationshipEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, True, DataViewRowState.CurrentRows)
    End Function

    Public Function GetLockedEnumeratorView(ByVal View As DataViewRowState) As IEnumerator(Of KioskTransactionBondRelationship)
        Return New KioskTransactionBondRelationshipEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, True, View)
    End Function

    ''' <summary>
    ''' Locked mode walks a snapshot array chosen once by filter, sort and row state. Unlocked mode
    ''' reads the parent's live rows and Count on every step.
    ''' </summary>
    Public Class KioskTransactionBondRelationshipEnumerator
        Implements System.Collections.Generic.IEnumerator(Of KioskTransactionBondRelationship)

        Dim _iCurrentRow As Integer = -1
        Dim _ParentList As KioskTransactionBondRelationshipList
        Dim _Rows() As DataRow
        Dim _IsLocked As Boolean

        Public Sub New(ByVal table As clDatabase.dsKioskTransactionBondRelationships.KioskTransactionBondRelationshipsDataTable, ByVal ParentList As KioskTransactionBondRelationshipList, ByVal filter As String, ByVal sort As String, ByVal IsLocked As Boolean, ByVal view As DataViewRowState)
            If IsLocked Then
                ' With view set to Deleted, for example, the snapshot holds only rows marked
                ' Deleted.
                _Rows = table.Select(filter, sort, view)
                _IsLocked = True
            End If
            _ParentList = ParentList
        End Sub

        Private ReadOnly Property Current1() As Object Implements System.Collections.IEnumerator.Current
            Get
                Return Current
            End Get
        End Property

        Public ReadOnly Property Current() As KioskTransactionBondRelationship Implements System.Collections.Generic.IEnumerator(Of KioskTransactionBondRelationship).Current
            Get
                ' Before the first MoveNext the index is -1, so reading Current fails. Each read
                ' builds a new wrapper over the same row.
                If _IsLocked Then
                    Dim row As clDatabase.dsKioskTransactionBondRelationships.KioskTransactionBondRelationshipsRow = _Rows(_iCurrentRow)
                    Dim i As New KioskTransactionBondRelationship(row)
                    _Rows(_iCurrentRow) = row
                    Return i
                Else
                    If _ParentList.IsFilterActive Then
                        Dim row As clDatabase.dsKioskTransactionBondRelationships.KioskTransactionBondRelationshipsRow = _ParentList.FilteredRows(_iCurrentRow)
                        Dim i As New KioskTransactionBondRelationship(row)
                        _ParentList.FilteredRows(_iCurrentRow) = row
                        Return i
                    Else
                        Dim row As clDatabase.dsKioskTransactionBondRelationships.KioskTransactionBondRelationshipsRow = _ParentList._table(_iCurrentRow)
                        Return New KioskTransactionBondRelationship(row)
                    End If
                End If
            End Get
        End Property

        Public Sub Reset() Implements System.Collections.IEnumerator.Reset
            _iCurrentRow = -1
        End Sub

        Public Function MoveNext() As Boolean Implements System.Collections.IEnumerator.MoveNext
            _iCurrentRow += 1
            If _IsLocked Then
                If _iCurrentRow > _Rows.Length - 1 Then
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

#Region " IDisposable Support "
        Private disposedValue As Boolean ' To detect redundant calls

        ' IDisposable
        Protected Overridable Sub Dispose(ByVal disposing As Boolean)
            If Not Me.disposedValue Then
                If disposing Then
                End If
            End If
            Me.disposedValue = True
        End Sub

        ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
        Public Sub Dispose() Implements IDisposable.Dispose
            ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
            Dispose(True)
        End Sub
#End Region

    End Class

#End Region

End Class
