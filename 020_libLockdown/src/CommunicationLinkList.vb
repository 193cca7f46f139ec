' Holds CommunicationLink records in a typed dataset table, loads them through DBFind and wraps
' each row in a new CommunicationLink when it is read. The searches add one or two parameters to
' the shared Database object before its select runs: by link ID, by resident, by resident and
' contact, or active links by resident. BuildContactIDList walks the list through its own
' enumerator to build a parenthesised list of distinct contact IDs. Item, Add, Remove and the
' nested enumerator handle filtered, unfiltered and locked access as CheckGroupList does.
Imports System.Collections.Generic
Imports clDatabase

Public Class CommunicationLinkList
    Inherits TableCollectionBase(Of CommunicationLink)

    Protected _ds As dsCommunicationLinks
    Protected _table As dsCommunicationLinks.CommunicationLinksDataTable

    ''' <summary>
    ''' The explicit values leave a gap between 1 and 10, so callers that pass a number must use
    ''' these values, not positions.
    ''' </summary>
    Public Enum DBFindEnum
        All = 0
        ByCommunicationLinkID = 1
        AllByResidentEntityID = 10
        ActiveByResidentEntityID = 11
        AllByResidentEntityIDAndContactID = 12
    End Enum

    Public Sub New()
        MyBase.New()
        _ds = New dsCommunicationLinks
        _table = _ds.CommunicationLinks

        'Get Autoincrement seed and step from dataset
        For Each col As DataColumn In _ds.Tables(0).Columns
            ' Seed -1 and step -1 give new local rows IDs -1, -2 and so on, kept apart from
            ' positive database keys. Only the first auto-increment column is changed.
            If col.AutoIncrement Then
                col.AutoIncrementSeed = -1
                col.AutoIncrementStep = -1
                Exit For
            End If
        Next

        _Baseds = _ds
        Basetable = _table
    End Sub
    Public Function NewCommunicationLinks() As CommunicationLink
        Return New CommunicationLink(_ds)

    End Function
    ''' <summary>
    ''' Forwards with Value2 set to Nothing. Only AllByResidentEntityIDAndContactID reads Value2.
    ''' </summary>
    Public Function DBFind(ByVal ClearRecords As Boolean, ByVal Type As DBFindEnum, ByVal Value As Object) As Object
        Call DBFind(ClearRecords, Type, Value, Nothing)
    End Function
    ''' <summary>
    ''' All is written as CommunicationLinkID greater than 0. The two-parameter cases add both
    ''' conditions before the select runs. For example, ActiveByResidentEntityID with Value 42 adds
    ''' ResidentEntityID = 42 and IsActive = 1. Every parameter must be added before DBSelectQuery
    ''' loads the results into _ds, and ClearRecords passes through unchanged.
    ''' </summary>
    Public Function DBFind(ByVal ClearRecords As Boolean, ByVal Type As DBFindEnum, ByVal Value As Object, ByVal Value2 As Object) As Object
        Dim DB As clDatabase.Database
        Dim da As System.Data.IDbDataAdapter
        DB = Globals.GlobalSettings.Database
        da = Globals.GlobalSettings.Database.TableAdapters.CommunicationLinks.DataAdapter
        Me._iCurrentRow = 0
        Select Case Type
            Case DBFindEnum.All
                DB.AddSelectParameter("CommunicationLinkID", 0, SearchParameter.ParamTestEnum.GreaterThan, SearchParameter.OrderCriteriaEnum.None, False, 0)
            Case DBFindEnum.ByCommunicationLinkID
                DB.AddSelectParameter("CommunicationLinkID", Value, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
            Case DBFindEnum.AllByResidentEntityID
                DB.AddSelectParameter("ResidentEntityID", Value, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
            Case DBFindEnum.AllByResidentEntityIDAndContactID
                DB.AddSelectParameter("ResidentEntityID", Value, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                DB.AddSelectParameter("ContactEntityID", Value2, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
            Case DBFindEnum.ActiveByResidentEntityID
                DB.AddSelectParameter("ResidentEntityID", Value, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)
                DB.AddSelectParameter("IsActive", 1, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.None, False, 0)

        End Select

        DB.DBSelectQuery(ClearRecords, _ds, da)

    End Function
    ''' <summary>
    ''' Searches only rows already loaded. The upper bound is the number of matches minus one: -1
    ''' returns Nothing, 0 wraps the single row, and 1 or more throws.
    ''' </summary>
    Public Function Find(ByVal GroupID As Integer) As CommunicationLink
        Dim rows() As dsCommunicationLinks.CommunicationLinksRow

        rows = _table.Select("GroupID = " & GroupID.ToString)
        If rows.GetUpperBound(0) > 0 Then
            Throw New Exception("Multiple CommunicationLinks found with the same identifiers.")
        ElseIf rows.GetUpperBound(0) < 0 Then
            Return Nothing
        Else
            Return New CommunicationLink(rows(0))
        End If
    End Function
    ''' <summary>
    ''' Starts with -1, so the result is never an empty pair of parentheses. It enumerates Me, so an
    ''' active filter limits which links are counted. Duplicate contact IDs are skipped: links with
    ''' contacts 5, 7 and 5 give "(-1,5,7)".
    ''' </summary>
    Public Function BuildContactIDList() As String
        BuildContactIDList = "(-1"
        Dim ContactLink As CommunicationLink
        Dim ContactIDList As New ArrayList
        For Each ContactLink In Me
            If Not ContactIDList.Contains(ContactLink.ContactID) Then
                ContactIDList.Add(ContactLink.ContactID)
                BuildContactIDList = BuildContactIDList & "," & ContactLink.ContactID
            End If


        Next
        BuildContactIDList = BuildContactIDList & ")"

    End Function
    Protected Overrides ReadOnly Property ChildItem(ByVal index As Integer) As Object
        Get
            Return Item(index)
        End Get
    End Property
    ''' <summary>
    ''' Index counts table rows when no filter is active and positions in FilteredRows when one is.
    ''' Each read builds a new wrapper, and setting always throws.
    ''' </summary>
    Shadows Property Item(ByVal index As Integer) As CommunicationLink
        Get
            Dim Row As dsCommunicationLinks.CommunicationLinksRow
            If Not _bFilterActive Then
                Row = _table(index)
                Return New CommunicationLink(Row)
            Else
                With FilteredRows
                    Row = CType(.Item(index), dsCommunicationLinks.CommunicationLinksRow)
                    Dim temp As New CommunicationLink(Row)
                    .Item(index) = Row
                    Return temp
                End With

            End If
        End Get
        Set(ByVal Value As CommunicationLink)
            Throw New Exception("Item Set NOT IMPLEMENTED")
        End Set
    End Property
    ''' <summary>
    ''' Requires the exact CommunicationLink type. Building the comparison instance adds a row to
    ''' its own new dataset, not to this list's table.
    ''' </summary>
    Public Overrides Sub Add(ByVal value As CommunicationLink)
        Dim pt As New CommunicationLink

        If value.GetType() Is pt.GetType() Then
            _table.AddCommunicationLinksRow(value.DataRow)
        Else
            Throw New Exception("Bad data type")
        End If
    End Sub
    Public Overrides Sub Remove(ByVal value As Object)
        Remove(DirectCast(value, CommunicationLink))
    End Sub
    ''' <summary>
    ''' Refused while a filter is active. Removes the first row with a matching CommunicationLinkID
    ''' and returns True, or leaves the default False when nothing matches.
    ''' </summary>
    Public Overrides Function Remove(ByVal value As CommunicationLink) As Boolean

        If _bFilterActive Then Throw New Exception("Remove attempted with filter active")
        For Each row As dsCommunicationLinks.CommunicationLinksRow In _table.Rows
            If row.CommunicationLinkID = value.CommunicationLinkID Then
                _table.Rows.Remove(row)
                Remove = True
                Exit For
            End If
        Next
    End Function
    Public Overrides Function GetEnumerator() As System.Collections.Generic.IEnumerator(Of CommunicationLink)
        Return New CommunicationLinksEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, False)
    End Function
    ''' <summary>
    ''' The snapshot holds the rows that match the current filter and sort at the time of this call.
    ''' </summary>
    Public Overrides Function GetLockedEnumerator() As System.Collections.Generic.IEnumerator(Of CommunicationLink)
        Return New CommunicationLinksEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, True)
    End Function

    ''' <summary>
    ''' Unlocked mode reads through the parent on every call, so rows added or removed during a loop
    ''' change what is visited. Locked mode reads only the rows captured in the constructor.
    ''' </summary>
    Public Class CommunicationLinksEnumerator
        Implements IEnumerator(Of CommunicationLink)
        Private _iCurrentRow As Integer = -1
        Private _ParentList As CommunicationLinkList
        Private _rows As List(Of DataRow)
        Private _IsLocked As Boolean
        Public Sub Dispose() Implements System.IDisposable.Dispose

        End Sub

        Public Sub New(ByVal table As dsCommunicationLinks.CommunicationLinksDataTable, _
                        ByVal ParentList As CommunicationLinkList, _
                        ByVal filter As String, _
                        ByVal sort As String, _
                        ByVal IsLocked As Boolean)
            ' _rows is filled only in locked mode and stays Nothing otherwise.
            If IsLocked Then
                _rows = New List(Of DataRow)(table.Select(filter, sort, DataViewRowState.CurrentRows))
                _IsLocked = IsLocked
            End If
            _ParentList = ParentList
        End Sub
        Private ReadOnly Property System_Collections_IEnumerator_Current() As Object Implements System.Collections.IEnumerator.Current
            Get
                Return Current
            End Get
        End Property

        Public ReadOnly Property Current() As CommunicationLink Implements System.Collections.Generic.IEnumerator(Of CommunicationLink).Current
            Get
                Dim Row As dsCommunicationLinks.CommunicationLinksRow
                If _IsLocked Then
                    With _rows
                        Row = CType(.Item(_iCurrentRow), dsCommunicationLinks.CommunicationLinksRow)
                        Dim temp As New CommunicationLink(Row)
                        .Item(_iCurrentRow) = Row
                        Return temp
                    End With

                Else
                    If _ParentList.IsFilterActive Then
                        With _ParentList.FilteredRows
                            Row = CType(.Item(_iCurrentRow), dsCommunicationLinks.CommunicationLinksRow)
                            Dim temp As New CommunicationLink(Row)
                            .Item(_iCurrentRow) = Row
                            Return temp
                        End With
                    Else
                        Row = _ParentList._table.Item(_iCurrentRow)
                        Return New CommunicationLink(Row)
                    End If


                End If


            End Get
        End Property

        ''' <summary>
        ''' Advances before the bound check. With two rows, the calls at positions 0 and 1 return
        ''' True, and the call at position 2 returns False.
        ''' </summary>
        Public Function MoveNext() As Boolean Implements System.Collections.IEnumerator.MoveNext
            _iCurrentRow += 1
            If _IsLocked Then
                If _iCurrentRow > _rows.Count - 1 Then
                    Return False
                End If
                Return True
            Else
                If _iCurrentRow > _ParentList.Count - 1 Then
                    Return False
                End If
                Return True

            End If
        End Function

        Public Sub Reset() Implements System.Collections.IEnumerator.Reset
            _iCurrentRow = -1
        End Sub
    End Class


End Class
