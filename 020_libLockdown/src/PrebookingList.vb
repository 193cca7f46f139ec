' Holds pre-bookings loaded from the database as a collection of PreBooking objects over a typed
' table, built the same way as the detail list. DBFind loads rows through the shared
' GlobalSettings.Database, Find and Item read the loaded rows, and Add, Import and Remove change
' them in memory. Each DBFind case sets up status, age or transaction criteria on the database
' object before running the select, and the transaction search joins to the pre-booking details
' table. Enumeration is live by default, or works on a snapshot of the current filter and sort
' when locked.
Option Strict On

''' <summary>
''' Every PreBooking handed out by Item, Find or the enumerators is a new object built around a row
''' of _table.
''' </summary>
Public Class PreBookingList
    Inherits TableCollectionBase(Of PreBooking)
    Protected _ds As clDatabase.dsPreBookings
    Protected _table As clDatabase.dsPreBookings.PreBookingsDataTable

    Public Sub New()
        _ds = New clDatabase.dsPreBookings
        _table = _ds.PreBookings
        ' Keys for new local rows count down from -1, so the first added pre-booking gets -1 and
        ' the next -2.
        For Each c As DataColumn In _ds.Tables(0).Columns
            If c.AutoIncrement = True Then
                c.AutoIncrementSeed = -1
                c.AutoIncrementStep = -1
            End If
        Next
        ' The base class shares this dataset and table.
        Me._Baseds = _ds
        MyBase.Basetable = Me._table
    End Sub

    Public Function NewPreBooking() As PreBooking
        Return New PreBooking(_ds, Me)
    End Function

    Public Enum DBFindEnum
        All
        NotFinalized
        NotFinalizedOld
        ByTransactionID
        ByResidentID
        DBFind_PreBookingsOlderThanSevenDays
    End Enum

    ''' <summary>
    ''' Value is optional because only the transaction and resident searches use it; the status and
    ''' age searches ignore it. Every criterion is added to the shared database object and only
    ''' takes effect with the DBSelectQuery call that follows it in the same case.
    ''' </summary>
    Public Function DBFind(ClearRecords As Boolean, Type As DBFindEnum, Optional Value As Object = Nothing) As Object
        Dim db As clDatabase.Database = GlobalSettings.Database
        Dim adapter As System.Data.IDbDataAdapter = GlobalSettings.Database.TableAdapters.PreBookings.DataAdapter

        ' Passing True clears the loaded rows here before the query, and the same flag goes on to
        ' DBSelectQuery.
        If (ClearRecords = True) Then
            Me.Clear()
        End If

        Me._iCurrentRow = 0

        Select Case Type
            Case PreBookingList.DBFindEnum.All
                db.DBSelectQuery(ClearRecords, _ds, CType(adapter, System.Data.SqlClient.SqlDataAdapter))
            ' Same Status exclusions as the seven-day search below, but with no age limit.
            Case PreBookingList.DBFindEnum.NotFinalized
                db.AddSelectParameter("Status", PreBooking.Statuses.Finalized, clDatabase.SearchParameter.ParamTestEnum.NotEqual, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 0)
                db.AddSelectParameter("Status", PreBooking.Statuses.Voided, clDatabase.SearchParameter.ParamTestEnum.NotEqual, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 0)

                db.DBSelectQuery(ClearRecords, _ds, CType(adapter, System.Data.SqlClient.SqlDataAdapter))
            Case PreBookingList.DBFindEnum.NotFinalizedOld
                ' Unlike NotFinalized, this search also leaves out pre-bookings already marked
                ' AgeWarningDisplayed, and only takes ones at least two days old.
                db.AddSelectParameter("Status", PreBooking.Statuses.Finalized, clDatabase.SearchParameter.ParamTestEnum.NotEqual, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 0)
                db.AddSelectParameter("Status", PreBooking.Statuses.AgeWarningDisplayed, clDatabase.SearchParameter.ParamTestEnum.NotEqual, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 0)
                db.AddSelectParameter("Status", PreBooking.Statuses.Voided, clDatabase.SearchParameter.ParamTestEnum.NotEqual, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 0)
                ' Date.Now keeps the time of day: run at 14:30, the cutoff is 14:30 two days
                ' earlier, not midnight.
                db.AddSelectParameter("DateCreated", Date.Now.AddDays(-2), clDatabase.SearchParameter.ParamTestEnum.LessThanOrEqual, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 0)

                db.DBSelectQuery(ClearRecords, _ds, CType(adapter, System.Data.SqlClient.SqlDataAdapter))
            Case DBFindEnum.DBFind_PreBookingsOlderThanSevenDays
                ' Pre-bookings neither finalized nor voided, created seven or more days ago.
                db.AddSelectParameter("Status", PreBooking.Statuses.Finalized, clDatabase.SearchParameter.ParamTestEnum.NotEqual, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 0)
                db.AddSelectParameter("Status", PreBooking.Statuses.Voided, clDatabase.SearchParameter.ParamTestEnum.NotEqual, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 0)
                db.AddSelectParameter("DateCreated", Date.Now.AddDays(-7), clDatabase.SearchParameter.ParamTestEnum.LessThanOrEqual, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 0)

                db.DBSelectQuery(ClearRecords, _ds, CType(adapter, System.Data.SqlClient.SqlDataAdapter))
            Case DBFindEnum.ByTransactionID
                ' The join links each pre-booking to its detail rows, so the TransactionID test,
                ' which is on PreBookingDetails, can pick pre-bookings; both sides are named with
                ' their tables.
                db.AddJoinParameter("PreBookings.PreBookingID", "PreBookingDetails.PreBookingID")
                db.AddSelectParameter("PreBookingDetails.TransactionID", Value, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 0)

                db.DBSelectQuery(ClearRecords, _ds, CType(adapter, SqlClient.SqlDataAdapter))
            Case DBFindEnum.ByResidentID
                ' Value is compared with the ID column as is.
                db.AddSelectParameter("ID", Value, clDatabase.SearchParameter.ParamTestEnum.Equal, clDatabase.SearchParameter.OrderCriteriaEnum.None, False, 0)

                db.DBSelectQuery(ClearRecords, _ds, CType(adapter, SqlClient.SqlDataAdapter))
            ' Only reached by a value outside the enum's named members.
            Case Else
                Throw New Exception("Unhandled Database Query")
        End Select

    End Function
    Public Enum FindEnum
        ByPreBookingID
    End Enum
    ''' <summary>
    ''' Searches only the rows already loaded, not the database. Value is turned to text and joined
    ''' into the Select expression, so a null Value fails before any search.
    ''' </summary>
    Public Function Find(Type As FindEnum, Value As Object) As PreBooking
        Dim row As clDatabase.dsPreBookings.PreBookingsRow()
        Select Case Type
            Case PreBookingList.FindEnum.ByPreBookingID
                row = CType(_table.Select("PreBookingID = " & Value.ToString), clDatabase.dsPreBookings.PreBookingsRow())
            Case Else
                Throw New NotImplementedException
        End Select
        ' GetUpperBound(0) is the match count less one: no match gives -1 and returns Nothing, one
        ' match gives 0 and is returned, two or more give 1 or more and throw.
        If (row.GetUpperBound(0) > 0) Then
            Throw New System.Exception("Multiple PreBookings found with the same identifiers.")
        ElseIf (row.GetUpperBound(0) < 0) Then
            Return Nothing
        Else
            ' Built with the single-argument constructor, so unlike Item this PreBooking is not
            ' given the list as parent.
            Return New PreBooking(row(0))
        End If
    End Function
    Protected Overrides ReadOnly Property ChildItem(index As Integer) As Object
        Get
            Return Me.Item(index)
        End Get
    End Property


    Public Shadows Property Item(index As Integer) As PreBooking
        Get
            Dim row As clDatabase.dsPreBookings.PreBookingsRow
            ' Unfiltered indexes run over the whole table; filtered ones over FilteredRows only.
            If Me._bFilterActive = False Then
                row = _table.Item(index)
                Return New PreBooking(CType((CObj(row)), clDatabase.dsPreBookings.PreBookingsRow), Me)
            Else
                Dim list As List(Of DataRow)
                list = Me.FilteredRows
                row = CType(list(index), clDatabase.dsPreBookings.PreBookingsRow)
                Dim p As PreBooking
                p = New PreBooking(row, Me)
                list(index) = CType(row, DataRow)
                Return p
            End If
        End Get
        Set(Value As PreBooking)
            ' Setting an item always throws; rows go in through Add or Import.
            Throw New Exception("Item Set NOT IMPLEMENTED")
        End Set
    End Property



    Public Overrides Sub Add(value As PreBooking)
        ' Exact type check: a subclass of PreBooking is rejected the same as an unrelated type.
        If value.GetType() = GetType(PreBooking) Then
            Me._table.AddPreBookingsRow(CType(value.DataRow, clDatabase.dsPreBookings.PreBookingsRow))
        Else
            Throw New Exception("Bad data type")
        End If
    End Sub

    Overloads Sub Import(Value As PreBooking)
        ' ImportRow puts a copy of the row in this table, with its values and row state, leaving
        ' the source row untouched.
        Me._table.ImportRow(Value.DataRow)
    End Sub
    Public Overrides Sub Remove(value As Object)
        Me.Remove(CType(value, PreBooking))
    End Sub

    ''' <summary>
    ''' Each read makes a new PreBooking, so the match is made on PreBookingID, not on the object.
    ''' Throws when a filter is active; otherwise removes the first matching row and returns True,
    ''' or returns False when none matches.
    ''' </summary>
    Public Overrides Function Remove(value As PreBooking) As Boolean
        Dim drv As clDatabase.dsPreBookings.PreBookingsRow
        If _bFilterActive = True Then
            Throw New Exception("Remove attempted with filter active")
        End If
        For Each drv In _table.Rows
            If drv.PreBookingID = value.PreBookingID Then
                ' Returning at once after the removal keeps the loop from moving on over the
                ' altered rows.
                _table.Rows.Remove(CType(drv, DataRow))
                Return True
            End If
        Next
        Return False
    End Function

    Public Overrides Function GetEnumerator() As System.Collections.Generic.IEnumerator(Of PreBooking)
        ' The live enumerator does not use the filter and sort it is given; it reads the list's
        ' own state at each step.
        Return New PreBookingsEnumerator(Me._table, Me, Me._sCurrentFilter, Me._sCurrentSort, False)
    End Function

    Public Overrides Function GetLockedEnumerator() As System.Collections.Generic.IEnumerator(Of PreBooking)
        ' The locked enumerator selects its rows once, here, with the current filter and sort.
        Return New PreBookingsEnumerator(Me._table, Me, Me._sCurrentFilter, Me._sCurrentSort, True)
    End Function

    Public Class PreBookingsEnumerator
        Implements System.Collections.Generic.IEnumerator(Of PreBooking)


        Dim _iCurrentRow As Integer = -1
        Dim _ParentList As PreBookingList
        Dim _rows As List(Of DataRow)
        Dim _IsLocked As Boolean
        Public Sub Dispose() Implements IDisposable.Dispose

        End Sub
        Public Sub New(table As clDatabase.dsPreBookings.PreBookingsDataTable, ParentList As PreBookingList, filter As String, sort As String, IsLocked As Boolean)
            ' Only locked mode fills _rows; live mode leaves it Nothing and _IsLocked False.
            If (IsLocked = True) Then
                _rows = New List(Of DataRow)(table.Select(filter, sort, DataViewRowState.CurrentRows))
                _IsLocked = IsLocked
            End If
            _ParentList = ParentList
        End Sub
        Public ReadOnly Property Current As PreBooking Implements IEnumerator(Of PreBooking).Current
            Get
                Dim row As clDatabase.dsPreBookings.PreBookingsRow
                ' Current must follow a MoveNext that returned True; at -1 or past the end the
                ' index lookup throws.
                If (_IsLocked = True) Then
                    row = DirectCast(_rows((_iCurrentRow)), clDatabase.dsPreBookings.PreBookingsRow)
                    Dim trow As New PreBooking(row, _ParentList)
                    _rows(_iCurrentRow) = row
                    Return trow
                Else
                    If (_ParentList.IsFilterActive = True) Then
                        row = DirectCast(_ParentList.FilteredRows(_iCurrentRow), clDatabase.dsPreBookings.PreBookingsRow)
                        Dim trow As New PreBooking(row, _ParentList)
                        _ParentList.FilteredRows(_iCurrentRow) = row
                        Return trow
                    Else
                        row = _ParentList._table.Item(_iCurrentRow)
                        Return New PreBooking(row, Me._ParentList)
                    End If
                End If
            End Get
        End Property
        Private ReadOnly Property IEnumerator_Current() As Object Implements IEnumerator.Current
            Get
                Return Me.Current
            End Get
        End Property

        Public Function MoveNext() As Boolean Implements IEnumerator.MoveNext
            ' With two rows, calls move to 0 and 1 returning True, then to 2 returning False;
            ' further calls keep climbing and keep returning False.
            _iCurrentRow += 1
            If _IsLocked = True Then
                If _iCurrentRow > (_rows.Count - 1) Then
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

        Public Sub Reset() Implements IEnumerator.Reset
            ' Rewinds only the position; a locked snapshot is not retaken.
            _iCurrentRow = -1
        End Sub
    End Class
End Class
