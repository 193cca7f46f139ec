' Wraps the rows of a typed interface transaction details table as InterfaceTransactionDetail
' objects, loads them from the database and searches, lists and enumerates them in memory. The
' DBFind overloads add select, join and order parameters to the shared GlobalSettings.Database
' object, then run a select that fills _ds, clearing the list first when asked. Find, the ID list
' builders, Item, Add, Remove and the nested enumerator then work on the rows already held in
' _table. Every read builds a new InterfaceTransactionDetail around a row, so the rows stay the
' only store of data.
Imports clDatabase
Imports clDatabase.SearchParameter

Public Class InterfaceTransactionDetailList
    Inherits TableCollectionBase(Of InterfaceTransactionDetail)

    ''' <summary>
    ''' Typed dataset that owns the table; it is handed to new InterfaceTransactionDetail objects
    ''' and to every DBSelectQuery call.
    ''' </summary>
    Protected _ds As dsInterfaceTransactionDetails
    ''' <summary>
    ''' The details table inside _ds, used directly for row lookups, adds, removes and enumeration.
    ''' </summary>
    Protected _table As dsInterfaceTransactionDetails.InterfaceTransactionDetailsDataTable

    Public Sub New()
        Dim Col As System.Data.DataColumn

        _ds = New dsInterfaceTransactionDetails
        _table = _ds.InterfaceTransactionDetails

        'setup the AutoIncrement value for the ID field.
        For Each Col In _ds.Tables(0).Columns
            ' Only the first auto-increment column of the first table is adjusted. With a seed and
            ' step of -1, rows created in memory get IDs -1, -2, -3 and so on, which stay apart
            ' from positive database keys.
            If Col.AutoIncrement Then
                Col.AutoIncrementSeed = -1
                Col.AutoIncrementStep = -1
                Exit For
            End If
        Next Col

        ' NOTE: THESE LINES MUST APPEAR AT THE END OF THE NEW SUB
        _Baseds = _ds
        ' The base class receives the dataset and table built above, so base members work on the
        ' same rows as this class.
        Basetable = _table
    End Sub

    Public Function NewInterfaceTransactionDetail() As InterfaceTransactionDetail
        ' The new detail is built against _ds. Rows already loaded are not copied into it, and it
        ' is not placed in the list until Add is called.
        Return New InterfaceTransactionDetail(_ds)
    End Function

    ''' <summary>
    ''' dbfFindByInvoiceID has no explicit value, so it takes the next number, 12.
    ''' </summary>
    Public Enum DBFindEnum
        ByTransactionID = 1
        ByInterfaceTransactionID = 2
        ByDateAndBankAccountID = 3
        ByTelmateInterfaceTransactionIDInList = 4
        ByWesternUnionTransactionIDInList = 5
        ByTransactionIDAndCode = 6
        ByInterfaceCode = 7
        ByInterfaceTransIDAndCode = 8
        ByInterfaceTransIDAndCodeInList = 9
        ByTransactionIDInList = 10
        ByGCNumberInList = 11
        dbfFindByInvoiceID
    End Enum

    Public Enum DBCountEnum
        ByTransactionID = 0
    End Enum

    ''' <summary>
    ''' Counts stored details for one interface code. The code goes in as its decimal number through
    ''' ToString("D"), and Value is the TransactionID to match when Type is ByTransactionID.
    ''' </summary>
    Public Shared Function DBCount(
            ByVal Type As InterfaceTransactionDetailList.DBCountEnum,
            ByVal InterfaceCode As InterfaceTransactionDetail.InterfaceCodes,
            ByVal Value As Object) As Integer

        Dim dara As System.Data.IDbDataAdapter = GlobalSettings.Database.TableAdapters.InterfaceTransactionDetails.DataAdapter
        Dim db As Database = GlobalSettings.Database

        ' Parameters build up on the shared Database object and are picked up by the DBCountQuery
        ' call below.
        db.AddSelectParameter("InterfaceCode", InterfaceCode.ToString("D"))

        Select Case Type
            Case DBCountEnum.ByTransactionID
                db.AddSelectParameter("TransactionID", Value)
        End Select

        Return db.DBCountQuery(dara, "TransactionID")

    End Function

    ''' <summary>
    ''' Runs a database select chosen by Type with one search value. ClearRecords empties the list
    ''' before loading and is passed on to the query, and the current row position is reset either
    ''' way.
    ''' </summary>
    Public Function DBFind(
            ByVal ClearRecords As Boolean,
            ByVal Type As DBFindEnum,
            ByVal Value As Object) As Object

        Dim Retval As Object
        Dim db As Database = GlobalSettings.Database
        Dim dara As System.Data.IDbDataAdapter = GlobalSettings.Database.TableAdapters.InterfaceTransactionDetails.DataAdapter

        If ClearRecords Then Clear()
        _iCurrentRow = 0

        Select Case Type

            ' These two cases use the DBSelectQuery overload that takes the column, value and test
            ' directly, so no parameters are added first.
            Case DBFindEnum.ByTransactionID
                db.DBSelectQuery(ClearRecords, _ds, dara, "TransactionID",
                        Value, ParamTestEnum.Equal)

            Case DBFindEnum.ByInterfaceTransactionID
                db.DBSelectQuery(ClearRecords, _ds, dara, "InterfaceTransactionID",
                        Value, ParamTestEnum.Equal)

            Case DBFindEnum.ByDateAndBankAccountID
                ' Adds no parameters of its own and runs with whatever is already set on the
                ' shared Database. The five-argument overload sets those parameters before calling
                ' this case.
                db.DBSelectQuery(ClearRecords, _ds, dara)

            Case DBFindEnum.ByTelmateInterfaceTransactionIDInList
                ' The interface code is fixed here, so Value holds only the list of interface
                ' transaction IDs for the InList test.
                db.AddSelectParameter("InterfaceCode", InterfaceTransactionDetail.InterfaceCodes.Telmate)
                db.AddSelectParameter("InterfaceTransactionID", Value, ParamTestEnum.InList)
                db.DBSelectQuery(ClearRecords, _ds, dara)

            Case DBFindEnum.ByWesternUnionTransactionIDInList
                db.AddSelectParameter("InterfaceCode", InterfaceTransactionDetail.InterfaceCodes.WesternUnion)
                db.AddSelectParameter("InterfaceTransactionID", Value, ParamTestEnum.InList)
                db.DBSelectQuery(ClearRecords, _ds, dara)

            Case DBFindEnum.ByInterfaceCode
                db.AddSelectParameter("InterfaceCode", Value)
                ' The TransactionID parameter has NoTest and an empty value, so it only sorts the
                ' results by TransactionID, newest first, without filtering.
                db.AddSelectParameter("TransactionID", "", ParamTestEnum.NoTest, OrderCriteriaEnum.Descending)
                db.DBSelectQuery(ClearRecords, _ds, dara)

            Case DBFindEnum.ByTransactionIDInList
                db.AddSelectParameter("TransactionID", Value, ParamTestEnum.InList, OrderCriteriaEnum.Descending)
                db.DBSelectQuery(ClearRecords, _ds, dara)
                'changes for retail GC number issue
            Case DBFindEnum.ByGCNumberInList
                ' The two codes are built as literal list text, such as "(5,26)", for the InList
                ' test. Value holds the interface transaction IDs, and the results are sorted on
                ' them in descending order.
                Dim listOfCode As String = "(" & 5 & "," & 26 & ")"
                db.AddSelectParameter("InterfaceTransactionID", Value, ParamTestEnum.InList, OrderCriteriaEnum.Descending)
                db.AddSelectParameter("InterfaceCode", listOfCode, ParamTestEnum.InList)
                db.DBSelectQuery(ClearRecords, _ds, dara)

            Case DBFindEnum.dbfFindByInvoiceID
                ' Details of the transactions that belong to the invoice in Value.
                db.AddJoinParameter("InterfaceTransactionDetails.TransactionID", "Transactions.TransactionID")
                db.AddSelectParameter("Transactions.InvoiceID", Value)
                db.DBSelectQuery(ClearRecords, _ds, dara)
        End Select

        Return Retval

    End Function

    ''' <summary>
    ''' Two-value search: Value1 is the transaction or interface transaction ID (or an ID list), and
    ''' Value2 is the interface code. The query runs after the Select Case for every Type, so a Type
    ''' with no branch here runs with only the parameters already set.
    ''' </summary>
    Public Function DBFind(
            ByVal ClearRecords As Boolean,
            ByVal Type As DBFindEnum,
            ByVal Value1 As Object,
            ByVal Value2 As Object) As Object

        Dim Retval As Object
        Dim db As Database = GlobalSettings.Database
        Dim dara As System.Data.IDbDataAdapter = GlobalSettings.Database.TableAdapters.InterfaceTransactionDetails.DataAdapter

        If ClearRecords Then Clear()
        _iCurrentRow = 0

        Select Case Type
            Case DBFindEnum.ByTransactionIDAndCode
                db.AddSelectParameter("TransactionID", Value1)
                db.AddSelectParameter("InterfaceCode", Value2)
            Case DBFindEnum.ByInterfaceTransIDAndCode
                db.AddSelectParameter("InterfaceTransactionID", Value1)
                db.AddSelectParameter("InterfaceCode", Value2)

            Case DBFindEnum.ByWesternUnionTransactionIDInList
                db.AddSelectParameter("InterfaceTransactionID", Value1, ParamTestEnum.InList)
                db.AddSelectParameter("InterfaceCode", Value2)
        End Select

        db.DBSelectQuery(ClearRecords, _ds, dara)

        Return Retval

    End Function

    ''' <summary>
    ''' Date-range search. StartDate and EndDate both bound DatePosted inclusively, and Value is the
    ''' BankAccountID, read through the join to Transactions.
    ''' </summary>
    Public Function DBFind(
            ByVal ClearRecords As Boolean,
            ByVal Type As DBFindEnum,
            ByVal Value As Object,
            ByVal StartDate As Date,
            ByVal EndDate As Date) As Object

        Dim Retval As Object
        Dim db As Database = GlobalSettings.Database
        Dim dara As System.Data.IDbDataAdapter = GlobalSettings.Database.TableAdapters.InterfaceTransactionDetails.DataAdapter

        If ClearRecords Then Clear()
        _iCurrentRow = 0

        Select Case Type
            Case DBFindEnum.ByDateAndBankAccountID
                db.AddJoinParameter("InterfaceTransactionDetails.TransactionID", "Transactions.TransactionID")
                db.AddSelectParameter(
                        "DatePosted", StartDate,
                        ParamTestEnum.GreaterThanOrEqual)
                db.AddSelectParameter(
                        "DatePosted", EndDate,
                        ParamTestEnum.LessThanOrEqual)
                db.AddSelectParameter("BankAccountID", Value)
        End Select

        ' The date and bank account parameters added above are not passed on here. The
        ' ByDateAndBankAccountID branch of the three-argument overload adds no parameters of its
        ' own, so it runs with the ones already set on the shared Database object. The caller's
        ' ClearRecords flag is passed on to decide whether the list is cleared first.
        DBFind(ClearRecords, Type, Value)

        Return Retval

    End Function

    Public Enum DBFindListEnum
        ByTransactionID = 1
        ByDisburseTransactionID = 2
    End Enum

    ''' <summary>
    ''' Loads the details for the TransactionIDs in a TransactionList, matching them either on
    ''' TransactionID or on DisburseTransactionID. The list is always cleared first, and an empty
    ''' TransactionList leaves it empty without a query.
    ''' </summary>
    Public Sub DBFind(ByVal Transactions As TransactionList, ByVal Type As DBFindListEnum)
        Dim Trans As Transaction
        Dim db As Database = GlobalSettings.Database
        Dim dara As System.Data.IDbDataAdapter = GlobalSettings.Database.TableAdapters.InterfaceTransactionDetails.DataAdapter
        Dim iCount As Integer
        Dim sCriteria As String

        Clear()
        _iCurrentRow = 0


        ' Criteria left over on the shared Database from earlier calls are dropped so they do not
        ' mix with the batch criteria.
        db.ResetSelectCriteria()
        If Transactions.Count > 0 Then
            Select Case Type
                Case DBFindListEnum.ByDisburseTransactionID
                    sCriteria = "DisburseTransactionID"
                Case DBFindListEnum.ByTransactionID
                    sCriteria = "TransactionID"
            End Select

            ' The criteria are raw SQL text, such as "TransactionID IN (1, 2, 3)", added as a
            ' Passthrough parameter. The 0 passed with them is not used as a value.
            Dim sbCritString As New Text.StringBuilder
            sbCritString.Append(sCriteria)
            sbCritString.Append(" IN (")

            For Each Trans In Transactions
                sbCritString.Append(Trans.TransactionID)
                sbCritString.Append(", ")
                iCount += 1

                'Work out the flags in 2000's
                If iCount Mod 2000 = 0 Then

                    ' Drops the trailing ", " left by the last ID before closing the parenthesis.
                    sbCritString.Remove(sbCritString.Length - 2, 2)
                    sbCritString.Append(")")
                    db.AddSelectParameter(sbCritString.ToString,
                                     0, ParamTestEnum.Passthrough)

                    ' Only the first batch clears the dataset. Later batches add their rows to the
                    ' ones already loaded.
                    db.DBSelectQuery(If(iCount = 2000, True, False),
                                    _ds, dara)

                    ' The batch's criteria are cleared before the next batch is built, or they
                    ' would be combined with it.
                    db.ResetSelectCriteria()

                    'reset the string builder to make room for another 2000 numbers
                    sbCritString = New Text.StringBuilder
                    sbCritString.Append(sCriteria)
                    sbCritString.Append(" IN (")
                End If
            Next

            'do the last load of less than 2000
            If iCount Mod 2000 <> 0 Then
                sbCritString.Remove(sbCritString.Length - 2, 2)
                sbCritString.Append(")")
                db.AddSelectParameter(sbCritString.ToString,
                                     0, ParamTestEnum.Passthrough)

                ' The final batch clears only if no earlier batch ran, that is when the total is
                ' under 2000. With 4500 IDs, iCount is 4500, so the last 500 rows are added to the
                ' first 4000.
                db.DBSelectQuery(iCount < 2000, _ds, dara)
            End If

        End If

    End Sub

    Public Enum FindEnum
        ByID = 1
        ByTransactionID = 2
        ByInterfaceTransactionID = 3
    End Enum

    ''' <summary>
    ''' Searches only the rows already loaded in _table, through a DataTable.Select filter built
    ''' from Value.ToString. It returns Nothing when no row matches and throws when more than one
    ''' does.
    ''' </summary>
    Public Function Find(ByVal Type As InterfaceTransactionDetailList.FindEnum, ByVal Value As Object) _
            As InterfaceTransactionDetail

        Dim Rows() As dsInterfaceTransactionDetails.InterfaceTransactionDetailsRow

        Select Case Type
            Case FindEnum.ByID
                Rows = _table.Select("InterfaceTransactionDetailID = " & Value.ToString)

            Case FindEnum.ByTransactionID
                Rows = _table.Select("TransactionID = " & Value.ToString)

            Case FindEnum.ByInterfaceTransactionID
                Rows = _table.Select("InterfaceTransactionID = " & Value.ToString)
        End Select

        ' GetUpperBound(0) is -1 for no rows, 0 for one row and 1 or more for several. So only the
        ' single-match case returns a detail.
        If Rows.GetUpperBound(0) > 0 Then
            Throw New Exception("Multiple transaction details found with the same identifier.")
        ElseIf Rows.GetUpperBound(0) < 0 Then
            Return Nothing
        Else
            Return New InterfaceTransactionDetail(Rows(0))
        End If
    End Function

    ''' <summary>
    ''' Builds a parenthesized list of the TransactionIDs of the enumerated details. It starts with
    ''' -1 so the text is a valid list even when the collection is empty; with IDs 7 and 9 it gives
    ''' "(-1,7,9)".
    ''' </summary>
    Public Function BuildTransIDList() As String
        Dim detail As InterfaceTransactionDetail
        Dim list As String

        list = "(-1"

        ' For Each goes through GetEnumerator, so the current filter on the list is honoured.
        For Each detail In Me
            list &= "," & detail.TransactionID
        Next

        list &= ")"

        Return list
    End Function

    ''' <summary>
    ''' Same as BuildTransIDList but with InterfaceTransactionID, for example "(-1)" when the list
    ''' is empty.
    ''' </summary>
    Public Function BuildInterfaceTransIDList() As String
        Dim detail As InterfaceTransactionDetail
        Dim list As String

        list = "(-1"

        For Each detail In Me
            list &= "," & detail.InterfaceTransactionID
        Next

        list &= ")"

        Return list
    End Function

    Protected Overrides ReadOnly Property ChildItem(ByVal index As Integer) As Object
        Get
            Return Item(index)
        End Get
    End Property

    ''' <summary>
    ''' Each read wraps the row in a new InterfaceTransactionDetail. The index counts into the
    ''' filtered rows while a filter is active and into the whole table otherwise. Assigning through
    ''' this property always throws.
    ''' </summary>
    Public Property Item(ByVal index As Integer) As InterfaceTransactionDetail
        Get
            If Not _bFilterActive Then
                Return New InterfaceTransactionDetail(_table(index))
            Else
                Return New InterfaceTransactionDetail(FilteredRows(index))
            End If
        End Get
        Set(ByVal Value As InterfaceTransactionDetail)
            Throw New Exception("Item Set NOT IMPLEMENTED")
        End Set
    End Property

    ''' <summary>
    ''' The exact-type test refuses subclasses of InterfaceTransactionDetail as well as other types.
    ''' The detail's own row is added to the table.
    ''' </summary>
    Public Overloads Overrides Sub Add(ByVal value As InterfaceTransactionDetail)
        If value.GetType Is GetType(InterfaceTransactionDetail) Then
            _table.AddInterfaceTransactionDetailsRow(value.DataRow)
        Else
            Throw New Exception("Bad data type")
        End If
    End Sub

    Public Overloads Overrides Sub Remove(ByVal value As Object)
        ' CType throws when value cannot be converted to InterfaceTransactionDetail.
        Remove(CType(value, InterfaceTransactionDetail))
    End Sub

    ''' <summary>
    ''' Removes every row whose TransactionID equals that of value, not only the row behind value,
    ''' and returns True if at least one row went. It throws while a filter is active, because the
    ''' rows in view would not match the table.
    ''' </summary>
    Public Overloads Overrides Function Remove(ByVal value As InterfaceTransactionDetail) As Boolean
        If _bFilterActive Then Throw New Exception("Remove attempted with filter active")

        Dim Retval As Boolean
        Dim Row As dsInterfaceTransactionDetails.InterfaceTransactionDetailsRow
        Dim i As Integer

        ' Looping backwards keeps the rows not yet checked at the same index after a row is
        ' removed.
        For i = _table.Rows.Count - 1 To 0 Step -1
            Row = CType(_table.Rows(i), dsInterfaceTransactionDetails.InterfaceTransactionDetailsRow)
            If Row.TransactionID = value.TransactionID Then
                _table.Rows.Remove(Row)
                Retval = True
            End If
        Next

        Return Retval
    End Function

    Public Overrides Function GetEnumerator() As IEnumerator(Of InterfaceTransactionDetail)
        ' The unlocked enumerator reads the parent list live, so the filter and sort passed here
        ' are not used to pick rows.
        Return New InterfaceTransactionDetailEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, False)
    End Function

    Public Overrides Function GetLockedEnumerator() As IEnumerator(Of InterfaceTransactionDetail)
        ' The locked enumerator takes a snapshot of the rows that match the current filter, in the
        ' current sort order, when it is created.
        Return New InterfaceTransactionDetailEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, True)
    End Function

    ''' <summary>
    ''' Walks the details either over a fixed snapshot of rows (locked) or straight over the parent
    ''' list, whose rows and filter are read again at each step (unlocked). The position starts at
    ''' -1, so MoveNext must be called before the first Current.
    ''' </summary>
    Public Class InterfaceTransactionDetailEnumerator
        Implements IEnumerator(Of InterfaceTransactionDetail)

        Private _iCurrentRow As Integer = -1
        Private _ParentList As InterfaceTransactionDetailList
        Private _rows As List(Of DataRow)
        Private _IsLocked As Boolean

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub

        Public Sub New(ByVal table As dsInterfaceTransactionDetails.InterfaceTransactionDetailsDataTable,
                       ByVal ParentList As InterfaceTransactionDetailList,
                       ByVal filter As String,
                       ByVal sort As String,
                       ByVal IsLocked As Boolean)
            If IsLocked Then
                ' CurrentRows leaves out deleted rows. Later adds or removes in the table do not
                ' change this list.
                _rows = New List(Of DataRow)(table.Select(filter, sort, DataViewRowState.CurrentRows))
                _IsLocked = IsLocked
            End If
            _ParentList = ParentList
        End Sub

        Private ReadOnly Property CurrentObject() As Object Implements IEnumerator.Current
            Get
                Return Current
            End Get
        End Property

        ''' <summary>
        ''' Each access builds a new wrapper around the row at the current position. The unlocked
        ''' path checks the parent's filter state at each call.
        ''' </summary>
        Public ReadOnly Property Current() As InterfaceTransactionDetail Implements IEnumerator(Of InterfaceTransactionDetail).Current
            Get
                If _IsLocked Then
                    Return New InterfaceTransactionDetail(_rows(_iCurrentRow))
                Else
                    If _ParentList.IsFilterActive Then
                        Return New InterfaceTransactionDetail(_ParentList.FilteredRows(_iCurrentRow))
                    Else
                        Return New InterfaceTransactionDetail(_ParentList._table(_iCurrentRow))
                    End If
                End If
            End Get
        End Property

        Public Function MoveNext() As Boolean Implements IEnumerator.MoveNext
            _iCurrentRow += 1
            If _IsLocked Then
                If _iCurrentRow > _rows.Count - 1 Then
                    Return False
                Else
                    Return True
                End If
            Else
                ' The unlocked bound is the parent's Count at each step, so rows added or removed
                ' during the loop change how far it goes.
                If _iCurrentRow > _ParentList.Count - 1 Then
                    Return False
                Else
                    Return True
                End If
            End If
        End Function

        Public Sub Reset() Implements IEnumerator.Reset
            ' Puts the position back before the first row. It does not take a new snapshot in
            ' locked mode.
            _iCurrentRow = -1
        End Sub
    End Class

End Class
