' Keeps an in-memory collection of credit reasons backed by a typed dataset table, and loads that
' table from the database through a shared query builder. DBFind turns a DBFindEnum choice into
' select conditions on GlobalSettings.Database and fills the dataset, while Find and SelectRows
' search only the rows already loaded. No item objects are stored: the indexer and the nested
' enumerator wrap a table row in a new CreditReason on each access, reading either the whole table
' or the parent's filtered rows. BuildIDList turns the loaded rows into a parenthesised,
' comma-separated list. Rows can be added, but removal and indexed assignment throw.
Imports System.Data.SqlClient
Imports System.Text
Imports clDatabase
Imports clDatabase.SearchParameter
Imports clDatabase.SearchParameterGroup

Public Class CreditReasonList
Inherits TableCollectionBase(Of CreditReason)

    ''' <summary>
    ''' The typed dataset that owns every row in this collection; DBFind fills it, and each
    ''' CreditReason handed out wraps one of its rows.
    ''' </summary>
    Protected _ds As New clDatabase.dsCreditReasons
    ''' <summary>
    ''' A shortcut to the dataset's single credit-reason table, so the other members can use typed
    ''' row access without looking it up each time.
    ''' </summary>
    Protected _table As dsCreditReasons.CreditReasonsDataTable = _ds.CreditReasons

    Public Sub New()
        Dim col As DataColumn
        ' Only the first auto-increment column of the first table is changed. With seed -1 and
        ' step -1, rows added locally get keys -1, -2, -3 and so on, and these never match a
        ' non-negative key.
        For Each col In _ds.Tables(0).Columns
            If col.AutoIncrement Then
                col.AutoIncrementSeed = -1
                col.AutoIncrementStep = -1
                Exit For
            End If
        Next
        ' Passes the dataset and table to the inherited members, so the base collection's shared
        ' logic works on this typed table.
        _Baseds = _ds
        Me.Basetable = _table
    End Sub

    ''' <summary>
    ''' The new reason is built against this collection's dataset. The shown code does not call Add
    ''' here, so adding it to the table is a separate step.
    ''' </summary>
    Public Function NewCreditReason() As CreditReason
        Dim r As New CreditReason(_ds, Me)
        Return r
    End Function
    ''' <summary>
    ''' Searches only the rows already in memory and never queries the database. Each call returns a
    ''' new wrapper object rather than a cached one.
    ''' </summary>
    Public Function Find(ByVal Type As FindEnum, ByVal Value As Object) As CreditReason
        Dim rows() As dsCreditReasons.CreditReasonsRow
        Select Case Type
            Case FindEnum.ByCreditReasonID
                ' Builds a DataTable.Select expression. The ID is compared unquoted as a number
                ' and the GUID is quoted as a string; for example, Value 12 gives "CreditReasonID
                ' = 12".
                rows = _table.Select("CreditReasonID = " & Value.ToString)
            Case FindEnum.ByGUIDRef
                rows = _table.Select("GUIDRef = '" & Value.ToString & "'")
        End Select

        ' GetUpperBound(0) is the count minus one. A value above 0 means two or more matches,
        ' which is an error; -1 means an empty array, so the method returns Nothing.
        If rows.GetUpperBound(0) > 0 Then
            Throw New Exception("Multiple details found with the same identifier.")
        ElseIf rows.GetUpperBound(0) < 0 Then
            Return Nothing
        Else
            Return New CreditReason(rows(0), Me)
        End If
    End Function

    ''' <summary>
    ''' Value is read only by the cases that filter on an ID, GUID or IsActive. ClearRecords is used
    ''' twice: here to empty the local collection, and again in DBSelectQuery.
    ''' </summary>
    Public Function DBFind(ByVal ClearRecords As Boolean, ByVal Type As DBFindEnum, Optional ByVal Value As Object = Nothing) As Object

        Dim db As Database = GlobalSettings.Database
        ' The CreditReasons table adapter's data adapter is what DBSelectQuery uses to fill _ds.
        Dim da As IDbDataAdapter = GlobalSettings.Database.TableAdapters.CreditReasons.DataAdapter

        If ClearRecords Then
            Clear()
        End If
        ' Resets the inherited cursor, so any row position saved from an earlier load does not
        ' carry over to the new one.
        _iCurrentRow = 0

        ' Each case registers conditions on the shared Database object, then the single query at
        ' the end runs them. The last argument of AddSelectParameter is the condition's group
        ' number; all conditions in the plain cases use group 0.
        Select Case Type
            Case DBFindEnum.AllByCeditReasonID
                ' Matches on ID alone, with no IsUpdated test, so rows of any IsUpdated value are
                ' returned. The AllCurrentByCeditReasonID case differs only by adding IsUpdated =
                ' 0.
                db.AddSelectParameter("CreditReasonID", Value, ParamTestEnum.equal, OrderCriteriaEnum.NONE, False, 0)

            Case DBFindEnum.AllCurrent
                ' CreditReasonID <> 0 leaves out any row whose key is 0. Together with IsUpdated =
                ' 0, this fetches every row whose IsUpdated flag is 0.
                db.AddSelectParameter("CreditReasonID", 0, ParamTestEnum.NotEqual, OrderCriteriaEnum.NONE, False, 0)
                db.AddSelectParameter("IsUpdated", 0, ParamTestEnum.equal, OrderCriteriaEnum.NONE, False, 0)

            Case DBFindEnum.AllLocalCurrent
                db.AddSelectParameter("CreditReasonID", 0, ParamTestEnum.NotEqual, OrderCriteriaEnum.NONE, False, 0)
                db.AddSelectParameter("IsUpdated", 0, ParamTestEnum.equal, OrderCriteriaEnum.NONE, False, 0)
                ' Adds a CreditReasonType test to the AllCurrent conditions, so only Local reasons
                ' are returned; AllImportedCurrent below does the same with Imported.
                db.AddSelectParameter("CreditReasonType", CreditReason.CreditReasonTypes.Local, ParamTestEnum.equal, OrderCriteriaEnum.NONE, False, 0)

            Case DBFindEnum.AllImportedCurrent
                db.AddSelectParameter("CreditReasonID", 0, ParamTestEnum.NotEqual, OrderCriteriaEnum.NONE, False, 0)
                db.AddSelectParameter("IsUpdated", 0, ParamTestEnum.equal, OrderCriteriaEnum.NONE, False, 0)
                db.AddSelectParameter("CreditReasonType", CreditReason.CreditReasonTypes.Imported, ParamTestEnum.equal, OrderCriteriaEnum.NONE, False, 0)

            Case DBFindEnum.LocalCurrentByCreditReasonID
                ' The by-ID, by-GUID and by-IsActive variants each pair one Value test with
                ' IsUpdated = 0 and a Local or Imported CreditReasonType test.
                db.AddSelectParameter("CreditReasonID", Value, ParamTestEnum.equal, OrderCriteriaEnum.NONE, False, 0)
                db.AddSelectParameter("IsUpdated", 0, ParamTestEnum.equal, OrderCriteriaEnum.NONE, False, 0)
                db.AddSelectParameter("CreditReasonType", CreditReason.CreditReasonTypes.Local, ParamTestEnum.equal, OrderCriteriaEnum.NONE, False, 0)

            Case DBFindEnum.LocalCurrentByGUIDRef
                db.AddSelectParameter("GUIDRef", Value, ParamTestEnum.equal, OrderCriteriaEnum.NONE, False, 0)
                db.AddSelectParameter("IsUpdated", 0, ParamTestEnum.equal, OrderCriteriaEnum.NONE, False, 0)
                db.AddSelectParameter("CreditReasonType", CreditReason.CreditReasonTypes.Local, ParamTestEnum.equal, OrderCriteriaEnum.NONE, False, 0)

            Case DBFindEnum.LocalCurrentByIsActive
                db.AddSelectParameter("IsActive", Value, ParamTestEnum.equal, OrderCriteriaEnum.NONE, False, 0)
                db.AddSelectParameter("IsUpdated", 0, ParamTestEnum.equal, OrderCriteriaEnum.NONE, False, 0)
                db.AddSelectParameter("CreditReasonType", CreditReason.CreditReasonTypes.Local, ParamTestEnum.equal, OrderCriteriaEnum.NONE, False, 0)

            Case DBFindEnum.ImportedCurrentByGUIDRef
                db.AddSelectParameter("GUIDRef", Value, ParamTestEnum.equal, OrderCriteriaEnum.NONE, False, 0)
                db.AddSelectParameter("IsUpdated", 0, ParamTestEnum.equal, OrderCriteriaEnum.NONE, False, 0)
                db.AddSelectParameter("CreditReasonType", CreditReason.CreditReasonTypes.Imported, ParamTestEnum.equal, OrderCriteriaEnum.NONE, False, 0)

            Case DBFindEnum.ImportedCurrentByIsActive
                db.AddSelectParameter("IsActive", Value, ParamTestEnum.equal, OrderCriteriaEnum.NONE, False, 0)
                db.AddSelectParameter("IsUpdated", 0, ParamTestEnum.equal, OrderCriteriaEnum.NONE, False, 0)
                db.AddSelectParameter("CreditReasonType", CreditReason.CreditReasonTypes.Imported, ParamTestEnum.equal, OrderCriteriaEnum.NONE, False, 0)

            ' These conditions sit in group 1, which is joined to the group 0 conditions with AND.
            ' Any of its four CreditType values matches: every kind whose name includes normal credit. The
            ' Mass and IXVELIO cases below follow the same pattern for their own credit kinds.
            ' Value gives the IsActive state to match.
            Case DBFindEnum.LocalActiveNormalCreditReasons
                ' Creates group 1, whose conditions are ORed together, before any condition refers
                ' to it. The four CreditType rows below pass group number 1 as their last
                ' argument.
                db.AddSelectGroup(1, 0, LogicalOperationEnum.OrOperation)
                db.AddSelectParameter("IsActive", Value, ParamTestEnum.equal, OrderCriteriaEnum.NONE, False, 0)
                db.AddSelectParameter("IsUpdated", 0, ParamTestEnum.equal, OrderCriteriaEnum.NONE, False, 0)
                db.AddSelectParameter("CreditReasonType", CreditReason.CreditReasonTypes.Local, ParamTestEnum.equal, OrderCriteriaEnum.NONE, False, 0)
                db.AddSelectParameter("CreditType", CreditReason.CreditTypes.NormalCredit, ParamTestEnum.equal, OrderCriteriaEnum.NONE, False, 1)
                db.AddSelectParameter("CreditType", CreditReason.CreditTypes.NormalAndMassCredit, ParamTestEnum.equal, OrderCriteriaEnum.NONE, False, 1)
                db.AddSelectParameter("CreditType", CreditReason.CreditTypes.NormalAndIXVELIOCredit, ParamTestEnum.equal, OrderCriteriaEnum.NONE, False, 1)
                db.AddSelectParameter("CreditType", CreditReason.CreditTypes.NormalAndMassAndIXVELIOCredit, ParamTestEnum.equal, OrderCriteriaEnum.NONE, False, 1)

            ' Active local mass-credit reasons; the caller passes no value.
            Case DBFindEnum.FindMassCreditReasonsByAvailabilityID
                ' Returns the nested call's result before reaching the query at the end of this
                ' method, so the database is queried once, by the nested call. That call also
                ' repeats the Clear and the cursor reset.
                Return DBFind(ClearRecords, DBFindEnum.LocalActiveMassCreditReasons, True)

            ' Active local reasons of the credit kind Value (a CreditTypes member).
            Case DBFindEnum.FindByCreditReasonsTypeID
                ' A worked case: NormalAndMassCredit is neither MassCredit nor IXVELIOCredit, so
                ' it falls to Case Else and loads the normal-credit reasons. It does not load the
                ' mass-credit ones, although those lists also contain that value.
                Select Case CType(Value, CreditReason.CreditTypes)
                    Case CreditReason.CreditTypes.MassCredit : Return DBFind(ClearRecords, DBFindEnum.LocalActiveMassCreditReasons, True)
                    Case CreditReason.CreditTypes.IXVELIOCredit : Return DBFind(ClearRecords, DBFindEnum.LocalActiveIXVELIOCreditReasons, True)
                    Case Else : Return DBFind(ClearRecords, DBFindEnum.LocalActiveNormalCreditReasons, True)
                End Select

            Case DBFindEnum.LocalActiveMassCreditReasons
                ' The same grouped pattern as the normal case, except that the OR group holds the
                ' four CreditType values that include mass credit.
                db.AddSelectGroup(1, 0, LogicalOperationEnum.OrOperation)
                db.AddSelectParameter("IsActive", Value, ParamTestEnum.equal, OrderCriteriaEnum.NONE, False, 0)
                db.AddSelectParameter("IsUpdated", 0, ParamTestEnum.equal, OrderCriteriaEnum.NONE, False, 0)
                db.AddSelectParameter("CreditReasonType", CreditReason.CreditReasonTypes.Local, ParamTestEnum.equal, OrderCriteriaEnum.NONE, False, 0)
                db.AddSelectParameter("CreditType", CreditReason.CreditTypes.MassCredit, ParamTestEnum.equal, OrderCriteriaEnum.NONE, False, 1)
                db.AddSelectParameter("CreditType", CreditReason.CreditTypes.NormalAndMassCredit, ParamTestEnum.equal, OrderCriteriaEnum.NONE, False, 1)
                db.AddSelectParameter("CreditType", CreditReason.CreditTypes.MassAndIXVELIOCredit, ParamTestEnum.equal, OrderCriteriaEnum.NONE, False, 1)
                db.AddSelectParameter("CreditType", CreditReason.CreditTypes.NormalAndMassAndIXVELIOCredit, ParamTestEnum.equal, OrderCriteriaEnum.NONE, False, 1)

            Case DBFindEnum.LocalActiveIXVELIOCreditReasons
                ' Here the OR group holds the four CreditType values that include IXVELIO credit.
                db.AddSelectGroup(1, 0, LogicalOperationEnum.OrOperation)
                db.AddSelectParameter("IsActive", Value, ParamTestEnum.equal, OrderCriteriaEnum.NONE, False, 0)
                db.AddSelectParameter("IsUpdated", 0, ParamTestEnum.equal, OrderCriteriaEnum.NONE, False, 0)
                db.AddSelectParameter("CreditReasonType", CreditReason.CreditReasonTypes.Local, ParamTestEnum.equal, OrderCriteriaEnum.NONE, False, 0)
                db.AddSelectParameter("CreditType", CreditReason.CreditTypes.IXVELIOCredit, ParamTestEnum.equal, OrderCriteriaEnum.NONE, False, 1)
                db.AddSelectParameter("CreditType", CreditReason.CreditTypes.NormalAndIXVELIOCredit, ParamTestEnum.equal, OrderCriteriaEnum.NONE, False, 1)
                db.AddSelectParameter("CreditType", CreditReason.CreditTypes.MassAndIXVELIOCredit, ParamTestEnum.equal, OrderCriteriaEnum.NONE, False, 1)
                db.AddSelectParameter("CreditType", CreditReason.CreditTypes.NormalAndMassAndIXVELIOCredit, ParamTestEnum.equal, OrderCriteriaEnum.NONE, False, 1)

            Case DBFindEnum.ImportedActiveNormalCreditReasons
                ' The three Imported cases mirror the three Local ones above; only the
                ' CreditReasonType value differs.
                db.AddSelectGroup(1, 0, LogicalOperationEnum.OrOperation)
                db.AddSelectParameter("IsActive", Value, ParamTestEnum.equal, OrderCriteriaEnum.NONE, False, 0)
                db.AddSelectParameter("IsUpdated", 0, ParamTestEnum.equal, OrderCriteriaEnum.NONE, False, 0)
                db.AddSelectParameter("CreditReasonType", CreditReason.CreditReasonTypes.Imported, ParamTestEnum.equal, OrderCriteriaEnum.NONE, False, 0)
                db.AddSelectParameter("CreditType", CreditReason.CreditTypes.NormalCredit, ParamTestEnum.equal, OrderCriteriaEnum.NONE, False, 1)
                db.AddSelectParameter("CreditType", CreditReason.CreditTypes.NormalAndMassCredit, ParamTestEnum.equal, OrderCriteriaEnum.NONE, False, 1)
                db.AddSelectParameter("CreditType", CreditReason.CreditTypes.NormalAndIXVELIOCredit, ParamTestEnum.equal, OrderCriteriaEnum.NONE, False, 1)
                db.AddSelectParameter("CreditType", CreditReason.CreditTypes.NormalAndMassAndIXVELIOCredit, ParamTestEnum.equal, OrderCriteriaEnum.NONE, False, 1)

            Case DBFindEnum.ImportedActiveMassCreditReasons
                db.AddSelectGroup(1, 0, LogicalOperationEnum.OrOperation)
                db.AddSelectParameter("IsActive", Value, ParamTestEnum.equal, OrderCriteriaEnum.NONE, False, 0)
                db.AddSelectParameter("IsUpdated", 0, ParamTestEnum.equal, OrderCriteriaEnum.NONE, False, 0)
                db.AddSelectParameter("CreditReasonType", CreditReason.CreditReasonTypes.Imported, ParamTestEnum.equal, OrderCriteriaEnum.NONE, False, 0)
                db.AddSelectParameter("CreditType", CreditReason.CreditTypes.MassCredit, ParamTestEnum.equal, OrderCriteriaEnum.NONE, False, 1)
                db.AddSelectParameter("CreditType", CreditReason.CreditTypes.NormalAndMassCredit, ParamTestEnum.equal, OrderCriteriaEnum.NONE, False, 1)
                db.AddSelectParameter("CreditType", CreditReason.CreditTypes.MassAndIXVELIOCredit, ParamTestEnum.equal, OrderCriteriaEnum.NONE, False, 1)
                db.AddSelectParameter("CreditType", CreditReason.CreditTypes.NormalAndMassAndIXVELIOCredit, ParamTestEnum.equal, OrderCriteriaEnum.NONE, False, 1)

            Case DBFindEnum.ImportedActiveIXVELIOCreditReasons
                db.AddSelectGroup(1, 0, LogicalOperationEnum.OrOperation)
                db.AddSelectParameter("IsActive", Value, ParamTestEnum.equal, OrderCriteriaEnum.NONE, False, 0)
                db.AddSelectParameter("IsUpdated", 0, ParamTestEnum.equal, OrderCriteriaEnum.NONE, False, 0)
                db.AddSelectParameter("CreditReasonType", CreditReason.CreditReasonTypes.Imported, ParamTestEnum.equal, OrderCriteriaEnum.NONE, False, 0)
                db.AddSelectParameter("CreditType", CreditReason.CreditTypes.IXVELIOCredit, ParamTestEnum.equal, OrderCriteriaEnum.NONE, False, 1)
                db.AddSelectParameter("CreditType", CreditReason.CreditTypes.NormalAndIXVELIOCredit, ParamTestEnum.equal, OrderCriteriaEnum.NONE, False, 1)
                db.AddSelectParameter("CreditType", CreditReason.CreditTypes.MassAndIXVELIOCredit, ParamTestEnum.equal, OrderCriteriaEnum.NONE, False, 1)
                db.AddSelectParameter("CreditType", CreditReason.CreditTypes.NormalAndMassAndIXVELIOCredit, ParamTestEnum.equal, OrderCriteriaEnum.NONE, False, 1)

            Case DBFindEnum.AllCurrentByCeditReasonID
                db.AddSelectParameter("CreditReasonID", Value, ParamTestEnum.equal, OrderCriteriaEnum.NONE, False, 0)
                db.AddSelectParameter("IsUpdated", 0, ParamTestEnum.equal, OrderCriteriaEnum.NONE, False, 0)

            Case DBFindEnum.AllCurrentByGuid
                ' Unlike AllByGuid below, this case adds IsUpdated = 0, so it returns only the
                ' rows for the GUID whose IsUpdated flag is 0.
                db.AddSelectParameter("GUIDRef", Value, ParamTestEnum.equal, OrderCriteriaEnum.NONE, False, 0)
                db.AddSelectParameter("IsUpdated", 0, ParamTestEnum.equal, OrderCriteriaEnum.NONE, False, 0)

            Case DBFindEnum.AllByGuid
                db.AddSelectParameter("GUIDRef", Value, ParamTestEnum.equal, OrderCriteriaEnum.NONE, False, 0)

        End Select
        ' Runs the conditions built above through the CreditReasons adapter and loads the result
        ' rows into _ds. The delegating cases return before reaching this line.
        db.DBSelectQuery(ClearRecords, _ds, da)

    End Function

    ''' <summary>
    ''' Applies any DataTable.Select expression to the rows already loaded, and returns the raw
    ''' typed rows rather than CreditReason wrappers.
    ''' </summary>
    Public Function SelectRows(ByVal SelectCriteria As String) As dsCreditReasons.CreditReasonsRow()
        Return _table.Select(SelectCriteria)
    End Function

    ''' <summary>
    ''' Chooses which field BuildIDList writes out, and whether inactive reasons are skipped.
    ''' </summary>
    Public Enum IDListTypeEnum
        AllCreditReasonID
        AllGUIDRef
        ActiveCreditReasonID
        ActiveGUIDRef
        ActiveCodeDescription
    End Enum

    ''' <summary>
    ''' The list always starts with -1, so an empty collection still gives "(-1)". With active
    ''' reasons 5 and 7 and inactive reason 9, ActiveCreditReasonID gives "(-1,5,7)", while
    ''' AllCreditReasonID gives "(-1,5,7,9)".
    ''' </summary>
    Public Function BuildIDList(ByVal Type As IDListTypeEnum) As String
        Dim sb As New StringBuilder

        sb.Append("(-1")
        ' Walks the collection through GetEnumerator, so when a filter is active only the filtered
        ' rows are listed.
        For Each cr As CreditReason In Me
            ' The buffer already holds "(-1", so its length is always above 1. A comma is written
            ' before each entry that is about to be appended; skipped inactive reasons get no
            ' comma.
            If sb.Length > 1 AndAlso (cr.IsActive OrElse Type = IDListTypeEnum.AllCreditReasonID OrElse Type = IDListTypeEnum.AllGUIDRef) Then sb.Append(",")
            Select Case Type

                Case IDListTypeEnum.AllCreditReasonID
                    sb.Append(cr.CreditReasonID)

                Case IDListTypeEnum.AllGUIDRef
                    ' Each GUID is wrapped in single quotes, so the list reads as string literals.
                    sb.Append("'").Append(cr.GUIDRef).Append("'")

                Case IDListTypeEnum.ActiveCreditReasonID
                    If cr.IsActive Then sb.Append(cr.CreditReasonID)

                Case IDListTypeEnum.ActiveGUIDRef
                    If cr.IsActive Then sb.Append("'").Append(cr.GUIDRef).Append("'")

                Case IDListTypeEnum.ActiveCodeDescription
                    ' CodeDescription is written as it is, with no quotes around it.
                    If cr.IsActive Then sb.Append(cr.CodeDescription)

            End Select

        Next
        sb.Append(")")

        Return sb.ToString

    End Function

    ''' <summary>
    ''' The selection modes DBFind understands. The last two do not build a query themselves; they
    ''' call DBFind again with a different mode.
    ''' </summary>
    Public Enum DBFindEnum
        AllByCeditReasonID
        AllCurrent
        AllLocalCurrent
        LocalCurrentByCreditReasonID
        LocalCurrentByGUIDRef
        LocalCurrentByIsActive
        ImportedCurrentByGUIDRef
        ImportedCurrentByIsActive
        LocalActiveNormalCreditReasons
        LocalActiveMassCreditReasons
        LocalActiveIXVELIOCreditReasons
        ImportedActiveNormalCreditReasons
        ImportedActiveMassCreditReasons
        ImportedActiveIXVELIOCreditReasons
        AllCurrentByCeditReasonID
        AllCurrentByGuid
        AllImportedCurrent
        AllByGuid
        FindByCreditReasonsTypeID
        FindMassCreditReasonsByAvailabilityID
    End Enum

    Public Enum FindEnum
        ByCreditReasonID
        ByGUIDRef
    End Enum

    ''' <summary>
    ''' Gives the base class untyped access to items through the typed indexer, so both routes wrap
    ''' rows the same way.
    ''' </summary>
    Protected Overrides ReadOnly Property ChildItem(ByVal index As Integer) As Object
        Get
            Return Item(index)
        End Get
    End Property

    ''' <summary>
    ''' Each read builds a new CreditReason around the row, so two reads of the same index return
    ''' different objects over one row. When a filter is active, the index counts filtered rows, not
    ''' table rows.
    ''' </summary>
    Default Public Shadows Property Item(ByVal index As Integer) As CreditReason
        Get
            If Not _bFilterActive Then
                Return New CreditReason(_table(index), Me)
            Else
                Return New CreditReason(FilteredRows(index), Me)
            End If
        End Get
        Set(ByVal Value As CreditReason)
            Throw New Exception("Item Set NOT IMPLEMENTED")
        End Set
    End Property

    Public Overrides Sub Add(ByVal value As CreditReason)
        ' GetType Is compares the exact runtime type, so an instance of a class derived from
        ' CreditReason is refused here.
        If value.GetType Is GetType(CreditReason) Then
            ' Adds the wrapper's underlying row to this table. That row must be able to join this
            ' table for the call to succeed.
            _table.AddCreditReasonsRow(value.DataRow)
        Else
            Throw New Exception("Bad data type")
        End If
    End Sub
    Public Overrides Sub Remove(ByVal value As Object)
        ' Forwards to the typed overload below, so removal by object also ends in the same
        ' exception.
        Remove(CType(value, CreditReason))
    End Sub
    Public Overrides Function Remove(ByVal value As CreditReason) As Boolean
        Throw New Exception("Remove for Handheld transactions is not supported.")
    End Function

    Public Overrides Function GetEnumerator() As IEnumerator(Of CreditReason)
        ' An unlocked enumerator reads the live table or filtered rows by position, so changes
        ' made to the table while enumerating shift what it returns.
        Return New CreditReasonsEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, False)
    End Function

    Public Overrides Function GetLockedEnumerator() As IEnumerator(Of CreditReason)
        ' A locked enumerator takes a snapshot of the rows under the current filter and sort when
        ' it is created, so it is unaffected by later changes to the table.
        Return New CreditReasonsEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, True)
    End Function

    ''' <summary>
    ''' Walks the parent list by position and wraps the current row in a new CreditReason each time
    ''' Current is read. It works in one of two modes, fixed when it is built.
    ''' </summary>
    Public Class CreditReasonsEnumerator
        Implements IEnumerator(Of CreditReason)
        ''' <summary>
        ''' Starts at -1 because MoveNext advances before the first read; reading Current before
        ''' MoveNext would index position -1.
        ''' </summary>
        Private _iCurrentRow As Integer = -1
        Private _ParentList As CreditReasonList

        'Locked Enumeration assets
        Private _rows As List(Of DataRow)
        ''' <summary>
        ''' Set only when a snapshot is taken; otherwise it keeps its default of False, and the live
        ''' path is used.
        ''' </summary>
        Private _IsLocked As Boolean


        Public Sub Dispose() Implements System.IDisposable.Dispose
            'currently not required but IDisposable implemented in case the need arises in the future
        End Sub
        Public Sub New(ByVal table As dsCreditReasons.CreditReasonsDataTable, _
                       ByVal ParentList As CreditReasonList, _
                       ByVal filter As String, _
                       ByVal sort As String, _
                       ByVal IsLocked As Boolean _
        )
            ' The filter and sort arguments are used only here. The unlocked path relies on the
            ' parent's own filter state instead.
            If IsLocked Then
                'create a local copy of the records
                _rows = New List(Of DataRow)(table.Select(filter, sort, DataViewRowState.CurrentRows))
                _IsLocked = IsLocked
            End If
            _ParentList = ParentList
        End Sub

        Public ReadOnly Property Current() As CreditReason Implements IEnumerator(Of CreditReason).Current
            Get
                If _IsLocked Then
                    ' Reads from the snapshot taken in the constructor, not from the parent.
                    Return New CreditReason(_rows(_iCurrentRow), _ParentList)
                Else
                    ' The same choice the parent's indexer makes: filtered rows when a filter is
                    ' active, otherwise the table itself.
                    If _ParentList.IsFilterActive Then
                        Return New CreditReason(_ParentList.FilteredRows(_iCurrentRow), _ParentList)
                    Else
                        Return New CreditReason(_ParentList._table(_iCurrentRow), _ParentList)
                    End If
                End If
            End Get
        End Property
        Private ReadOnly Property IEnumerator_Current() As Object Implements System.Collections.IEnumerator.Current
            Get
                Return Current
            End Get
        End Property

        Public Function MoveNext() As Boolean Implements System.Collections.IEnumerator.MoveNext
            ' Advances first, then checks. The step from -1 to 0 is what exposes the first row.
            _iCurrentRow += 1
            If _IsLocked Then
                If _iCurrentRow > _rows.Count - 1 Then
                    'We're at the end of the array
                    Return False
                Else
                    Return True
                End If

            Else
                ' The bound is the parent's live Count, read again on each call, so rows added or
                ' removed during enumeration change where it stops.
                If _iCurrentRow > _ParentList.Count - 1 Then
                    'We're at the end of the array
                    Return False
                Else
                    Return True
                End If

            End If
        End Function

        Public Sub Reset() Implements System.Collections.IEnumerator.Reset
            ' Returns to the state before the first MoveNext. A locked enumerator keeps its
            ' original snapshot; it does not take a new one.
            _iCurrentRow = -1
        End Sub

    End Class

End Class
