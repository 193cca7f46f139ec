' Wraps a typed DataSet of resident invoice detail rows as a collection of ResidentInvoiceDetail
' objects. The DBFind and DBFind2 methods add search parameters to the shared Database object and
' then run one select into the private dataset. Find, BuildList, Item and the enumerators then
' work only on rows already held in memory. Every item read wraps a row in a new
' ResidentInvoiceDetail, so edits go straight to the underlying DataRow. Enumeration can either
' follow the live table, or the filtered rows when a filter is active, or work on a snapshot taken
' when it starts.
Imports clDatabase
Public Class ResidentInvoiceDetailList
Inherits TableCollectionBase(Of ResidentInvoiceDetail)
    ''' <summary>
    ''' The table below is taken from this dataset, so both fields always refer to the same data;
    ''' the base class is given both in the constructor.
    ''' </summary>
    Protected _ds As New dsResidentInvoiceDetails
    Protected _table As dsResidentInvoiceDetails.ResidentInvoiceDetailsDataTable = _ds.ResidentInvoiceDetails

    ''' <summary>
    ''' The first auto-increment column is set to count down from -1, so rows added locally get keys
    ''' -1, -2, -3 and so on until they are saved.
    ''' </summary>
    Public Sub New()
        Dim Col As System.Data.DataColumn
        For Each Col In _ds.Tables(0).Columns
            If Col.AutoIncrement Then
                Col.AutoIncrementSeed = -1
                Col.AutoIncrementStep = -1
                Exit For
            End If
        Next

        _Baseds = _ds
        Basetable = _table
    End Sub
    ''' <summary>
    ''' The new detail is built against this dataset, but it is not in the table until it is passed
    ''' to Add.
    ''' </summary>
    Public Function NewResidentInvoiceDetail() As ResidentInvoiceDetail
        Return New ResidentInvoiceDetail(_ds)
    End Function

    Public Enum DBFind1Enum
        ByID = 1
        ByResidentEntityID = 2
        ByInvoiceID = 3
        ByGUIDRef = 4
        BySigningUserID = 5
        ByResidentNotConfirmed = 6
        ByResidentEntityIDList = 7
    End Enum

    Public Function DBFind(ByVal ClearRecords As Boolean, ByVal FindType As DBFind1Enum, ByVal Value As Object)
        ' Searches with no date limits given use a window from 1/1/1900 up to MaxDayDate of the
        ' current date.
        DBFind(ClearRecords, FindType, Value, #1/1/1900#, MaxDayDate(DateNow))
    End Function
    Public Function DBFind(ByVal ClearRecords As Boolean, ByVal FindType As DBFind1Enum, ByVal Value As Object, ByVal StartDate As Date, ByVal EndDate As Date)
        Dim db As Database = Globals.GlobalSettings.Database
        Dim da As System.Data.IDbDataAdapter = Globals.GlobalSettings.Database.TableAdapters.ResidentInvoiceDetails.DataAdapter

        ' When ClearRecords is False, the fetched rows are merged with those already loaded, and
        ' the same flag is passed to DBSelectQuery.
        If ClearRecords Then Clear()
        _iCurrentRow = 0

        ' Parameters build up on the shared Database object until DBSelectQuery runs, so every
        ' search type is also bounded on DateCreated. A FindType with no matching case searches by
        ' date alone.
        db.AddSelectParameter("DateCreated", StartDate, SearchParameter.ParamTestEnum.GreaterThanOrEqual)
        db.AddSelectParameter("DateCreated", EndDate, SearchParameter.ParamTestEnum.LessThanOrEqual)
        Select Case FindType
            Case DBFind1Enum.ByID
                db.AddSelectParameter("ResidentInvoiceDetailID", Value, SearchParameter.ParamTestEnum.Equal)

            Case DBFind1Enum.ByResidentEntityID
                db.AddSelectParameter("ResidentEntityID", Value, SearchParameter.ParamTestEnum.Equal)

            Case DBFind1Enum.ByInvoiceID
                db.AddSelectParameter("InvoiceID", Value, SearchParameter.ParamTestEnum.Equal)

            Case DBFind1Enum.ByGUIDRef
                db.AddSelectParameter("GUIDRef", Value, SearchParameter.ParamTestEnum.Equal)

            Case DBFind1Enum.BySigningUserID
                db.AddSelectParameter("SigningUserID", Value, SearchParameter.ParamTestEnum.Equal)

            Case DBFind1Enum.ByResidentNotConfirmed
                ' Here 1/1/1900 in DateConfirmed marks a detail as not yet confirmed. Results are
                ' sorted by DateConfirmed and then by DateCreated, both descending. The NoTest
                ' parameter only adds ordering and does not filter.
                db.AddSelectParameter("ResidentEntityID", Value, SearchParameter.ParamTestEnum.Equal)
                db.AddSelectParameter("DateConfirmed", #1/1/1900#, SearchParameter.ParamTestEnum.Equal, SearchParameter.OrderCriteriaEnum.Descending)
                db.AddSelectParameter("DateCreated", Nothing, SearchParameter.ParamTestEnum.NoTest, SearchParameter.OrderCriteriaEnum.Descending)

            Case DBFind1Enum.ByResidentEntityIDList
                ' InList tests ResidentEntityID against the list of values held in Value rather
                ' than a single value.
                db.AddSelectParameter("ResidentEntityID", Value, SearchParameter.ParamTestEnum.InList)

        End Select

        db.DBSelectQuery(ClearRecords, _ds, da)

    End Function

    Public Enum DBFind2Enum
        ByResidentEntityIDAndInvoiceID = 1
    End Enum

    ''' <summary>
    ''' Works like DBFind, but the single search type needs two values, which are combined with AND
    ''' inside the same date window.
    ''' </summary>
    Public Function DBFind2(ByVal ClearRecords As Boolean, ByVal FindType As DBFind2Enum, ByVal Value1 As Object, ByVal Value2 As Object)
        DBFind2(ClearRecords, FindType, Value1, Value2, #1/1/1900#, MaxDayDate(DateNow))
    End Function
    Public Function DBFind2(ByVal ClearRecords As Boolean, ByVal FindType As DBFind2Enum, ByVal Value1 As Object, ByVal Value2 As Object, ByVal StartDate As Date, ByVal EndDate As Date)
        Dim db As Database = Globals.GlobalSettings.Database
        Dim da As System.Data.IDbDataAdapter = Globals.GlobalSettings.Database.TableAdapters.ResidentInvoiceDetails.DataAdapter

        If ClearRecords Then Clear()
        _iCurrentRow = 0

        db.AddSelectParameter("DateCreated", StartDate, SearchParameter.ParamTestEnum.GreaterThanOrEqual)
        db.AddSelectParameter("DateCreated", EndDate, SearchParameter.ParamTestEnum.LessThanOrEqual)
        Select Case FindType
            Case DBFind2Enum.ByResidentEntityIDAndInvoiceID
                db.AddSelectParameter("ResidentEntityID", Value1, SearchParameter.ParamTestEnum.Equal)
                db.AddSelectParameter("InvoiceID", Value2, SearchParameter.ParamTestEnum.Equal)

        End Select
        db.DBSelectQuery(ClearRecords, _ds, da)
    End Function

    Public Enum FindEnum
        ByResidentInvoiceDetailID = 1
        ByResidentEntryID = 2
        ByInvoiceID = 3
        BySigningUserID = 4
    End Enum

    ''' <summary>
    ''' Searches only the rows already in memory, using a DataTable.Select expression. Value is
    ''' joined in unquoted through ToString, so it must give a number the expression can parse.
    ''' </summary>
    Public Function Find(ByVal FindType As FindEnum, ByVal Value As Object) As ResidentInvoiceDetail
        Dim rows() As dsResidentInvoiceDetails.ResidentInvoiceDetailsRow
        Select Case FindType
            Case FindEnum.ByResidentInvoiceDetailID
                rows = _table.Select("ResidentInvoiceDetailID = " & Value.ToString)

            Case FindEnum.ByResidentEntryID
                rows = _table.Select("ResidentEntityID = " & Value.ToString)

            Case FindEnum.ByInvoiceID
                rows = _table.Select("InvoiceID = " & Value.ToString)

            Case FindEnum.BySigningUserID
                rows = _table.Select("SigningUserID = " & Value.ToString)
        End Select

        ' GetUpperBound is 0 for one match and -1 for none. For example, two matches give 1 and
        ' cause the exception, so duplicate keys are reported rather than one being picked.
        If rows.GetUpperBound(0) > 0 Then Throw New System.Exception("Multiple resident invoice details found with the same identifier.")
        If rows.GetUpperBound(0) < 0 Then Return Nothing
        Return New ResidentInvoiceDetail(rows(0))
    End Function
    Public Enum BuildListEnum
        ResidentInvoiceDetailID = 1
        ResidentEntityID = 2
        InvoiceID = 3
        SigningUserID = 4

    End Enum

    ''' <summary>
    ''' Returns a bracketed, comma-separated list that always starts with -1, so it is never empty.
    ''' An empty collection gives "(-1)", and details with IDs 4 and 9 give "(-1,4,9)".
    ''' </summary>
    Public Function BuildList(ByVal ListType As BuildListEnum) As String
        Dim rd As ResidentInvoiceDetail
        Dim sb As New System.Text.StringBuilder

        sb.Append("(-1")

        ' This loop goes through GetEnumerator, so when a filter is active only the filtered rows
        ' are listed.
        For Each rd In Me
            sb.Append(",")
            Select Case ListType
                Case BuildListEnum.ResidentInvoiceDetailID
                    sb.Append(rd.ResidentInvoiceDetailID)

                Case BuildListEnum.ResidentEntityID
                    sb.Append(rd.ResidentEntityID)

                Case BuildListEnum.InvoiceID
                    sb.Append(rd.InvoiceID)

                Case BuildListEnum.SigningUserID
                    sb.Append(rd.SigningUserID)

                Case Else
                    Throw New System.NotImplementedException
            End Select
        Next

        sb.Append(")")

        Return sb.ToString

    End Function

    ''' <summary>
    ''' Gives the base class untyped access to the same wrapped item that Item returns.
    ''' </summary>
    Protected Overrides ReadOnly Property ChildItem(ByVal index As Integer) As Object
        Get
            Return Item(index)
        End Get
    End Property

    ''' <summary>
    ''' The index counts within FilteredRows when a filter is active, and within the whole table
    ''' otherwise. Each call returns a new wrapper, so two reads of the same index give different
    ''' objects for the same row.
    ''' </summary>
    Default Public Overloads Property Item(ByVal index As Integer) As ResidentInvoiceDetail
        Get
            If Not _bFilterActive Then
                Return New ResidentInvoiceDetail(_table.Item(index))
            End If
            With FilteredRows
                Return New ResidentInvoiceDetail(.Item(index))
            End With

        End Get
        Set(ByVal Value As ResidentInvoiceDetail)
            Throw New System.NotImplementedException
        End Set
    End Property

    Overrides Sub Add(ByVal value As ResidentInvoiceDetail)
        ' Only the exact type is accepted; a derived type is rejected. The detail's DataRow is
        ' attached to this table, so it should come from NewResidentInvoiceDetail.
        If value.GetType Is GetType(ResidentInvoiceDetail) Then
            _table.AddResidentInvoiceDetailsRow(CType(value.DataRow, dsResidentInvoiceDetails.ResidentInvoiceDetailsRow))
        Else
            Throw New System.Exception("Bad data type")
        End If
    End Sub
    Overrides Sub Remove(ByVal value As Object)
        Remove(CType(value, ResidentInvoiceDetail))
    End Sub
    ''' <summary>
    ''' Details match on ResidentInvoiceDetailID, not on object identity. Only the first match is
    ''' removed, and False is returned when nothing matches. Removing while a filter is active is
    ''' refused.
    ''' </summary>
    Overrides Function Remove(ByVal value As ResidentInvoiceDetail) As Boolean
        Dim row As dsResidentInvoiceDetails.ResidentInvoiceDetailsRow
        If _bFilterActive Then Throw New System.Exception("Remove attempted with filter active")
        For Each row In _table.Rows
            If row.ResidentInvoiceDetailID = value.ResidentInvoiceDetailID Then
                _table.Rows.Remove(row)
                ' The function returns right after removing, because the rows collection has just
                ' changed.
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' Enumerates in one of two modes. Locked mode copies the matching rows once at construction,
    ''' using the filter and sort and skipping deleted rows. Unlocked mode reads from the parent
    ''' list on every step, so adding or removing rows during a loop shifts what later indices
    ''' return.
    ''' </summary>
    Public Class ResidentInvoiceDetailEnumerator
        Implements System.Collections.Generic.IEnumerator(Of ResidentInvoiceDetail)

        ''' <summary>
        ''' Starts before the first row, because callers must call MoveNext before they read
        ''' Current.
        ''' </summary>
        Private _iCurrentRow As Integer = -1
        Private _ParentList As ResidentInvoiceDetailList
        Private _rows As List(Of System.Data.DataRow)
        Private _IsLocked As Boolean

        Public Sub Dispose() Implements System.IDisposable.Dispose
        End Sub
        Public Sub New(ByVal table As dsResidentInvoiceDetails.ResidentInvoiceDetailsDataTable, ByVal ParentList As ResidentInvoiceDetailList, ByVal filter As String, ByVal sort As String, ByVal IsLocked As Boolean)
            If IsLocked Then
                ' In unlocked mode _rows stays unset and the filter and sort given here are not
                ' used; Current goes through the parent instead.
                _rows = New List(Of System.Data.DataRow)(table.Select(filter, sort, System.Data.DataViewRowState.CurrentRows))
                _IsLocked = IsLocked
            End If
            _ParentList = ParentList
        End Sub

        Private ReadOnly Property IEnumerator_Current() As Object Implements System.Collections.IEnumerator.Current
            Get
                Return Current
            End Get
        End Property

        Public ReadOnly Property Current() As ResidentInvoiceDetail Implements System.Collections.Generic.IEnumerator(Of ResidentInvoiceDetail).Current
            Get
                If _IsLocked Then
                    With _rows
                        Return New ResidentInvoiceDetail(.Item(_iCurrentRow))
                    End With
                Else
                    ' Whether a filter is active is checked again on each read, so a filter turned
                    ' on or off during the loop changes which rows are indexed.
                    If _ParentList.IsFilterActive Then
                        With _ParentList.FilteredRows
                            Return New ResidentInvoiceDetail(.Item(_iCurrentRow))
                        End With
                    Else
                        With _ParentList._table
                            Return New ResidentInvoiceDetail(.Item(_iCurrentRow))
                        End With
                    End If
                End If
            End Get
        End Property

        Public Function MoveNext() As Boolean Implements System.Collections.IEnumerator.MoveNext
            _iCurrentRow += 1
            If _IsLocked Then
                If _iCurrentRow > (_rows.Count - 1) Then
                    Return False
                Else
                    Return True
                End If
            Else
                ' The bound uses the parent's Count, read again on each step rather than fixed
                ' when the loop starts.
                If _iCurrentRow > (_ParentList.Count - 1) Then
                    Return False
                Else
                    Return True
                End If
            End If
        End Function

        Public Sub Reset() Implements System.Collections.IEnumerator.Reset
            _iCurrentRow = -1
        End Sub
    End Class
    ''' <summary>
    ''' The live enumerator, used by For Each, including the loop in BuildList.
    ''' </summary>
    Overrides Function GetEnumerator() As System.Collections.Generic.IEnumerator(Of ResidentInvoiceDetail)
        Return New ResidentInvoiceDetailEnumerator(Me._table, Me, Me._sCurrentFilter, Me._sCurrentSort, False)
    End Function
    ''' <summary>
    ''' The snapshot enumerator, for callers that need a fixed set of rows while the table may
    ''' change.
    ''' </summary>
    Overrides Function GetLockedEnumerator() As System.Collections.Generic.IEnumerator(Of ResidentInvoiceDetail)
        Return New ResidentInvoiceDetailEnumerator(Me._table, Me, Me._sCurrentFilter, Me._sCurrentSort, True)
    End Function
End Class
