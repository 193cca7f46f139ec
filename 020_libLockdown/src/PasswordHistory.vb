' Keeps each user's password history in a PasswordHistory table and reads it back. PasswordHistory
' wraps one typed dataset row: either a row it creates in its own dataset, or a row handed to it
' by PasswordHistoryList. Its properties read and write that row directly. ExpireAndCreate ties
' the two together: it loads the user's newest entry through PasswordHistoryList.DBFind, stamps
' its DateEnded and saves it, then adds a fresh entry holding the user's current password bytes.
' An entry whose DateEnded still holds 1/1/1900 counts as active, and that is what the
' ActiveByUserID query and LastActivePasswordForUser look for.
Imports System.Data.OleDb
Imports clDatabase

Public Class PasswordHistory
    Inherits TableBase
    ''' <summary>
    ''' The row that every property reads and writes; it is also handed to TableBase as _Baserow, so
    ''' the base class works on the same row.
    ''' </summary>
    Protected _row As dsPasswordHistory.PasswordHistoryRow

    Public ReadOnly Property PasswordHistoryID() As Long
        Get
            Return _row.PasswordHistoryID
        End Get
    End Property
    Public Property UserID() As Long
        Get
            Return _row.UserID
        End Get
        Set(ByVal value As Long)
            _row.UserID = value
        End Set
    End Property
    Public Property Password() As String
        Get
            ' The getter never exposes the stored value and always returns a fixed mask; read
            ' PasswordBytes when the stored bytes are needed.
            Return "*****"
        End Get
        Set(ByVal value As String)
            Dim eh As New EncryptHash
            ' The text is trimmed and upper-cased before it reaches CreateDBPassword, so " abc "
            ' and "ABC" give the same input; the bytes it returns replace the row's Password.
            _row.Password = eh.CreateDBPassword(value.Trim.ToUpper)
        End Set
    End Property
    ''' <summary>
    ''' Raw access to the stored bytes with no conversion; ExpireAndCreate copies entries through it
    ''' and MatchesPrevious compares through it.
    ''' </summary>
    Public Property PasswordBytes() As Byte()
        Get
            Return _row.Password
        End Get
        Set(ByVal value As Byte())
            _row.Password = value
        End Set
    End Property
    Public Property DateCreated() As DateTime
        Get
            Return _row.DateCreated
        End Get
        Set(ByVal value As DateTime)
            _row.DateCreated = value
        End Set
    End Property
    Public Property DateEnded() As DateTime
        Get
            Return _row.DateEnded
        End Get
        Set(ByVal value As DateTime)
            _row.DateEnded = value
        End Set
    End Property
    Public Property UserReset() As Long
        Get
            Return _row.UserReset
        End Get
        Set(ByVal value As Long)
            _row.UserReset = value
        End Set
    End Property
    ''' <summary>
    ''' Builds a standalone record with a fresh dsPasswordHistory per instance, so a record made
    ''' this way shares no table with any PasswordHistoryList.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        NewPrep()

        Dim ds As New dsPasswordHistory
        NewData(ds)

        MyBase.NewPost()
    End Sub
    ''' <summary>
    ''' Wraps a row that already lives in a table, such as one loaded by PasswordHistoryList; the
    ''' row is not copied, so property sets change that row in place.
    ''' </summary>
    Public Sub New(ByRef row As dsPasswordHistory.PasswordHistoryRow)
        MyBase.new()
        NewPrep()

        _row = row
        _Baserow = _row

        NewPost()
    End Sub
    ''' <summary>
    ''' Fills in defaults and adds the row to ds at once, so the row is in the table before any
    ''' property is set. A DateEnded of 1/1/1900 is the marker that the ActiveByUserID query treats
    ''' as still active.
    ''' </summary>
    Public Sub NewData(ByRef ds As dsPasswordHistory) 'Create the row for a new record 
        _row = ds.PasswordHistory.NewPasswordHistoryRow
        _Baserow = _row

        ' An upper bound of 24 gives 25 bytes, so Password holds an array until a real password is
        ' assigned.
        Dim bh(24) As Byte
        _row.UserID = 0
        _row.Password = bh
        _row.DateCreated = modMisc.DateNow
        _row.DateEnded = #1/1/1900#
        _row.UserReset = 0

        ds.PasswordHistory.AddPasswordHistoryRow(_row)
    End Sub
    ''' <summary>
    ''' Saving goes through TableBase.DBSaveHandler with the PasswordHistories adapter from the
    ''' global database settings.
    ''' </summary>
    Protected Overrides Sub DBSave(ByRef rows() As System.Data.DataRow)
        MyBase.DBSaveHandler(Globals.GlobalSettings.Database.TableAdapters.PasswordHistories.DataAdapter, rows)
    End Sub

    ''' <summary>
    ''' Precondition: user.PasswordBytes must already hold the new password, because the entry
    ''' created at the end copies those bytes. ResetUserID is only written to the expired entry.
    ''' </summary>
    Public Shared Sub ExpireAndCreate(ByVal user As User, Optional ResetUserID As Integer = 0)

        ' Users flagged Web2FA or IsInternal get no history, and a Nothing user is ignored the
        ' same way.
        If user Is Nothing OrElse user.Web2FA OrElse user.IsInternal Then
            Exit Sub 'Web users do not have passwords
        End If
        Dim pl As New PasswordHistoryList
        ' Top 1 combined with the DateCreated descending order of ByUserID yields only the newest
        ' entry, so older entries keep whatever DateEnded they had. If the newest entry was
        ' already ended, its DateEnded is overwritten with now.
        pl.DBFind(True, PasswordHistoryList.DBFindEnum.ByUserID, user.UserID, 1)
        If pl.Count > 0 Then
            Dim pwh As PasswordHistory = pl.Item(0)
            pwh.DateEnded = DateNow()
            ' Example: ResetUserID 42 on an entry with UserReset 0 stores 42. A later call with 57
            ' leaves the 42 in place, and a call with the default 0 changes nothing.
            If pwh.UserReset = 0 AndAlso ResetUserID > 0 Then
                pwh.UserReset = ResetUserID
            End If
            pwh.DBUpdate()
        Else
            'Nothing to do
        End If
        'Create a password history entry
        'Set lockout to false
        user.Lockout = False
        ' Lockout is cleared on every password change, but only a user that already exists is
        ' written back here; a new user keeps the cleared flag in memory only.
        If Not user.IsNew Then
            user.DBUpdate(Nothing)
        End If

        Dim eh As New EncryptHash
        Dim pwchange As New PasswordHistory
        pwchange.UserID = user.UserID
        pwchange.DateCreated = DateNow()
        ' The bytes are copied exactly as the user row holds them, with no hashing step in this
        ' method.
        pwchange.PasswordBytes = user.PasswordBytes
        ' Every call adds a new row, even when the bytes equal those of the previous entry.
        pwchange.DBNew()
    End Sub

    ''' <summary>
    ''' Returns the active entry with the highest PasswordHistoryID. It returns Nothing for a
    ''' Nothing, Web2FA or internal user, and for a user with no entry whose DateEnded is still
    ''' 1/1/1900, since pwh starts as Nothing.
    ''' </summary>
    Public Shared Function LastActivePasswordForUser(ByVal user As User) As PasswordHistory
        Dim pwh As PasswordHistory

        If user Is Nothing OrElse user.Web2FA OrElse user.IsInternal Then
            Return Nothing 'Web users do not have passwords
        End If

        Dim pl As New PasswordHistoryList
        pl.DBFind(True, PasswordHistoryList.DBFindEnum.ActiveByUserID, user.UserID, 1)

        If pl.Count > 0 Then
            pwh = pl(0)
        End If

        Return pwh

    End Function
End Class

''' <summary>
''' Collection backed by its own dsPasswordHistory table; each item is built as a wrapper on demand
''' rather than stored.
''' </summary>
Public Class PasswordHistoryList
    Inherits TableCollectionBase(Of PasswordHistory)

    Protected _ds As New dsPasswordHistory
    Protected _table As dsPasswordHistory.PasswordHistoryDataTable = _ds.PasswordHistory

    Public Sub New()
        Dim col As DataColumn
        ' New local rows get IDs -1, -2, and so on, which keeps them apart from positive keys.
        ' Because of Exit For, only the first AutoIncrement column is changed.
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
    Public Enum DBFindEnum
        ByUserID = 1
        ActiveByUserID = 2
    End Enum
    ''' <summary>
    ''' Builds search parameters on the shared global Database object and runs one select into _ds.
    ''' When ClearRecords is False, the results are added to rows already loaded. Top &gt; 0 caps
    ''' the row count; for example, Top 1 with ByUserID gives only the newest entry. Any other Type
    ''' throws before a query runs.
    ''' </summary>
    Public Function DBFind(ClearRecords As Boolean, Type As DBFindEnum, Value As Object, Optional Top As Integer = 0)

        Dim sdb As clDatabase.Database = Globals.GlobalSettings.Database
        Dim sda As IDbDataAdapter = Globals.GlobalSettings.Database.TableAdapters.PasswordHistories.DataAdapter

        If ClearRecords Then
            Me.Clear()
        End If
        _iCurrentRow = 0

        Select Case Type
            Case DBFindEnum.ByUserID
                sdb.AddSelectParameter("UserID", Value, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None)
                ' The Integer.MaxValue bound carries the descending DateCreated order, so the
                ' newest entries come first.
                sdb.AddSelectParameter("DateCreated", Integer.MaxValue, SearchParameter.ParamTestEnum.LessThanOrEqual, SearchParameter.OrderCriteriaEnum.Descending)
            Case DBFindEnum.ActiveByUserID
                sdb.AddSelectParameter("UserID", Value, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None)
                ' Orders by PasswordHistoryID descending, so the most recently inserted active row
                ' comes first; the DateEnded test keeps only entries not yet ended.
                sdb.AddSelectParameter("PasswordHistoryID", Integer.MaxValue, SearchParameter.ParamTestEnum.LessThanOrEqual, SearchParameter.OrderCriteriaEnum.Descending)
                sdb.AddSelectParameter("DateEnded", #1/1/1900#, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None)
            Case Else
                Throw New Exception("Unhandled Query in PasswordHistory")
        End Select
        If Top > 0 Then
            sdb.DBSelectQuery(ClearRecords, _ds, sda, Top)
        Else
            sdb.DBSelectQuery(ClearRecords, _ds, sda)
        End If
    End Function

    ''' <summary>
    ''' Checks only the rows already loaded into this list, so call DBFind first to choose which
    ''' history to compare against. The loop stops at the first match, and an empty list returns
    ''' False.
    ''' </summary>
    Public Function MatchesPrevious(NewPassword As String) As Boolean
        Dim eh As New EncryptHash
        Dim pw As PasswordHistory

        For Each pw In Me
            If eh.ComparePasswords(pw.PasswordBytes, NewPassword) Then
                Return True
            End If
        Next

        Return False


    End Function

    ''' <summary>
    ''' Each access builds a new wrapper over the same row, so changes made through it reach the
    ''' table. With a filter active, index counts within FilteredRows rather than within the whole
    ''' table.
    ''' </summary>
    Default Public Shadows Property Item(ByVal index As Integer) As PasswordHistory
        Get
            If Not _bFilterActive Then
                Dim row As dsPasswordHistory.PasswordHistoryRow = _table.Item(index)
                Return New PasswordHistory(row)
            Else
                With Me.FilteredRows
                    Dim row As dsPasswordHistory.PasswordHistoryRow = Me.FilteredRows(index)
                    Dim itm As New PasswordHistory(row)
                    .Item(index) = row
                    Return itm
                End With
            End If
        End Get
        Set(ByVal value As PasswordHistory)
            Throw New Exception("Item Set NOT IMPLEMENTED")
        End Set
    End Property

    ''' <summary>
    ''' Casts to PasswordHistory and forwards to the typed overload; a value of any other type fails
    ''' in the cast.
    ''' </summary>
    Public Overrides Sub Remove(ByVal value As Object)
        Remove(CType(value, PasswordHistory))
    End Sub

    ''' <summary>
    ''' This enumerator reads the list live on each step; the locked one snapshots the rows matching
    ''' the current filter and sort at creation.
    ''' </summary>
    Public Overrides Function GetEnumerator() As System.Collections.Generic.IEnumerator(Of PasswordHistory)
        Return New PasswordHistorysEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, False)
    End Function
    Public Overrides Function GetLockedEnumerator() As System.Collections.Generic.IEnumerator(Of PasswordHistory)
        Return New PasswordHistorysEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, True)
    End Function

    Public Class PasswordHistorysEnumerator
        Implements System.Collections.Generic.IEnumerator(Of PasswordHistory)

        ''' <summary>
        ''' Starts at -1, so the first MoveNext lands on row 0; Current must not be read before
        ''' MoveNext.
        ''' </summary>
        Dim _iCurrentRow As Integer = -1
        ''' <summary>
        ''' Underlying list this enumerator is enumerating. Only needed when locked enumerator requested
        ''' </summary>
        Private _ParentList As PasswordHistoryList
        Private _rows As List(Of DataRow)
        Private _IsLocked As Boolean
        Public Sub Dispose() Implements System.Collections.Generic.IEnumerator(Of PasswordHistory).Dispose

        End Sub

        Public Sub New(ByVal table As dsPasswordHistory.PasswordHistoryDataTable, ByVal ParentList As PasswordHistoryList, ByVal filter As String, ByVal sort As String, ByVal IsLocked As Boolean)
            If IsLocked Then
                ' The snapshot is taken once, so rows added to or removed from the table
                ' afterwards do not change what a locked enumerator yields.
                _rows = New List(Of DataRow)(table.Select(filter, sort, DataViewRowState.CurrentRows))
                _IsLocked = IsLocked
            End If
            _ParentList = ParentList
        End Sub
        Private ReadOnly Property IEnumerator_Current() As Object Implements System.Collections.IEnumerator.Current
            Get
                Return Current
            End Get
        End Property
        Public ReadOnly Property Current() As PasswordHistory Implements System.Collections.Generic.IEnumerator(Of PasswordHistory).Current
            Get
                If _IsLocked Then
                    With _rows
                        Dim row As dsPasswordHistory.PasswordHistoryRow = _rows(_iCurrentRow)
                        Dim item As New PasswordHistory(row)
                        .Item(_iCurrentRow) = row
                        Return item
                    End With
                Else
                    ' An unlocked enumerator goes back to the parent on every read, so switching
                    ' the filter on or off during a loop changes which rows appear.
                    If _ParentList.IsFilterActive Then
                        With _ParentList.FilteredRows
                            Dim row As dsPasswordHistory.PasswordHistoryRow = _ParentList.FilteredRows(_iCurrentRow)
                            Dim item As New PasswordHistory(row)
                            .Item(_iCurrentRow) = row
                            Return item
                        End With
                    Else
                        Dim row As dsPasswordHistory.PasswordHistoryRow = _ParentList._table.Item(_iCurrentRow)
                        Return New PasswordHistory(row)
                    End If
                End If
            End Get
        End Property

        Public Function MoveNext() As Boolean Implements System.Collections.Generic.IEnumerator(Of PasswordHistory).MoveNext
            _iCurrentRow += 1
            If _IsLocked Then
                If _iCurrentRow > _rows.Count - 1 Then
                    Return False
                Else
                    Return True
                End If
            Else
                ' The bound is the parent's Count at each step, so rows added or removed during
                ' the loop move where it ends.
                If _iCurrentRow > _ParentList.Count - 1 Then
                    Return False
                Else
                    Return True
                End If
            End If

        End Function

        Public Sub Reset() Implements System.Collections.Generic.IEnumerator(Of PasswordHistory).Reset
            _iCurrentRow = -1
        End Sub

    End Class
End Class
