' Keeps transaction detail rows in a typed dataset and hands them out as TransactionDetail wrapper
' objects. The DBFind overloads fill the shared table from the database through the global
' Database object and its TransactionDetails data adapter, by one column value, by built criteria,
' or in batched IN lists for a TransactionList. Find, FindBond and FindBondByCitationNumber search
' only rows already loaded, so a DBFind call has to come first. Item, Add, Remove and the nested
' enumerator all work on the same _table, and the active filter decides whether reads go through
' FilteredRows.
Option Strict Off
Imports clDatabase
Public Class TransactionDetailList
  Inherits TableCollectionBase(Of TransactionDetail)

  Protected _ds As New dsTransactionDetails
  ''' <summary>
  ''' Points at the dataset's own TransactionDetails table, so rows filled into _ds by DBFind are
  ''' the rows this list reads, searches and enumerates.
  ''' </summary>
  Protected _table As dsTransactionDetails.TransactionDetailsDataTable = _ds.TransactionDetails

  ''' <summary>
  ''' Selects the query built by DBFind; only ByTransactionIDAndSubType reads the second value.
  ''' </summary>
  Public Enum DBFindEnum
    ByID = 1
    All = 2
    ByTransactionID = 3
    DetailsForPaidUnsweptBonds = 4
    ByDisburseTransactionID = 5
    ByTransactionIDList = 6
    ByACHFundingTransactionID = 7
    ByRefundedBondID = 8
    ByRemittanceTransactionID = 9
    ByPaymentPlanID = 10
    ByPaymentPlanIDInList = 11
    BySettlementPullFundingID = 12
    BySettlementSendFundingID = 13
    ByPostingID = 14
    BySubType = 15
    ByTransactionIDAndSubType = 16
    ByArrestNumber = 17
    ByCaseNumber = 18
    ByTransactionMoneyCountID = 19
    ByForfeitureID = 20
  End Enum

  ''' <summary>
  ''' Picks which column DBFind matches against the TransactionID of each transaction in a
  ''' TransactionList.
  ''' </summary>
  Public Enum DBFindListEnum
    ByTransactionID = 1
    ByDisburseTransactionID = 2
    ByRemittanceTransactionID = 3
  End Enum

  ''' <summary>
  ''' Picks the column Find filters on among rows already in memory.
  ''' </summary>
  Public Enum FindEnum
    ByID = 1
    ByTransactionID = 2
    ByCaseNumber = 3
    ByArrestNumberUncancelled = 4
  End Enum

  Sub New()
    ' Only the first auto-increment column of the first table is changed, because Exit For leaves
    ' the loop after it.
    For Each c As DataColumn In _ds.Tables(0).Columns
      If c.AutoIncrement = True Then
        ' Rows added locally get keys -1, -2, -3 and so on until they are saved.
        c.AutoIncrementSeed = -1
        c.AutoIncrementStep = -1
        Exit For
      End If
    Next

    ' Hands the dataset and table to the base class so its shared members work on the same rows.
    Me._Baseds = _ds
    Me.Basetable = _table
  End Sub

  Public Function NewTransactionDetail() As TransactionDetail
    ' The new detail is built against this list's dataset, but it is not placed in the table until
    ' Add is called.
    Return (New TransactionDetail(_ds))
  End Function

  Public Function DBFind(ByVal ClearRecords As Boolean, ByVal Type As DBFindEnum, ByVal Value As Object) As Object
    ' Passes Nothing as the second value, which only the TransactionID-and-SubType search would
    ' use.
    DBFind(ClearRecords, Type, Value, Nothing)
  End Function

  Public Function DBFind(ByVal ClearRecords As Boolean, ByVal Type As DBFindEnum, ByVal Value As Object, ByVal Value2 As Object) As Object
    Dim db As Database = Globals.GlobalSettings.Database
    Dim da As IDbDataAdapter = Globals.GlobalSettings.Database.TableAdapters.TransactionDetails.DataAdapter

    ' ClearRecords empties the list here and is also passed to DBSelectQuery, so False adds the
    ' new results to rows already loaded.
    If (ClearRecords) Then Me.Clear()
    ' Resets the row cursor so that a later walk starts at the first row of the new result.
    _iCurrentRow = 0

    Select Case Type
      Case DBFindEnum.ByID
        db.DBSelectQuery(ClearRecords, _ds, da, "TransactionDetailID", Value)
      Case DBFindEnum.All
        ' Uses the NoTest parameter so the value "0" does not filter the rows, which loads every
        ' detail.
        db.DBSelectQuery(ClearRecords, _ds, da, "TransactionDetailID", "0", SearchParameter.ParamTestEnum.NoTest)
      Case DBFindEnum.ByTransactionID
        db.DBSelectQuery(ClearRecords, _ds, da, "TransactionID", Value)
      Case DBFindEnum.DetailsForPaidUnsweptBonds
        ' Combines two criteria: DisburseTransactionID must equal 0, and the passthrough text
        ' below goes into the query as written.
        db.AddSelectParameter("DisburseTransactionID", 0)
        db.AddSelectParameter(" TransactionID IN (SELECT TransactionID FROM Transactions WHERE IsCleared = 1 " & _
                              "AND IsVoided = 0 AND TransactionType = " & 19300 & ")", 0, SearchParameter.ParamTestEnum.Passthrough)
        db.DBSelectQuery(ClearRecords, _ds, da)

      Case DBFindEnum.ByDisburseTransactionID
        db.DBSelectQuery(ClearRecords, _ds, da, "DisburseTransactionID", Value)
      Case DBFindEnum.ByTransactionIDList
        ' Value is treated as a list of IDs for an IN test instead of a single value.
        db.AddSelectParameter("TransactionID", Value, SearchParameter.ParamTestEnum.InList)
        db.DBSelectQuery(ClearRecords, _ds, da)
      Case DBFindEnum.ByACHFundingTransactionID
        db.DBSelectQuery(ClearRecords, _ds, da, "AchFundingTransID", Value)
      Case DBFindEnum.ByRefundedBondID
        db.DBSelectQuery(ClearRecords, _ds, da, "RefundedBondID", Value)
      Case DBFindEnum.ByRemittanceTransactionID
        db.DBSelectQuery(ClearRecords, _ds, da, "RemittanceTransID", Value)
      Case DBFindEnum.ByPaymentPlanID
        db.DBSelectQuery(ClearRecords, _ds, da, "PaymentPlanID", Value)
      Case DBFindEnum.ByPaymentPlanIDInList
        db.DBSelectQuery(ClearRecords, _ds, da, "PaymentPlanID", Value, SearchParameter.ParamTestEnum.InList)
      Case DBFindEnum.BySettlementPullFundingID
        db.DBSelectQuery(ClearRecords, _ds, da, "SettlementPullFundingID", Value)
      Case DBFindEnum.BySettlementSendFundingID
        db.DBSelectQuery(ClearRecords, _ds, da, "SettlementSendFundingID", Value)
      Case DBFindEnum.ByPostingID
        db.DBSelectQuery(ClearRecords, _ds, da, "PostingID", Value)
      Case DBFindEnum.BySubType
        db.DBSelectQuery(ClearRecords, _ds, da, "SubType", Value)
      Case DBFindEnum.ByTransactionIDAndSubType
        ' Both criteria are added before the query runs, so a row has to match both the
        ' TransactionID and the SubType.
        db.AddSelectParameter("TransactionID", Value)
        db.AddSelectParameter("SubType", Value2)
        db.DBSelectQuery(ClearRecords, _ds, da)
      Case DBFindEnum.ByArrestNumber
        db.DBSelectQuery(ClearRecords, _ds, da, "ArrestNumber", Value)
      Case DBFindEnum.ByCaseNumber
        db.DBSelectQuery(ClearRecords, _ds, da, "CaseNumber", Value)
      Case DBFindEnum.ByTransactionMoneyCountID
        ' Joins Transactions so the filter can use a column of the parent transaction and not of
        ' the detail row.
        db.AddJoinParameter("TransactionDetails.TransactionID", "Transactions.TransactionID")
        db.AddSelectParameter("Transactions.MoneyCountID", Value)
        db.DBSelectQuery(ClearRecords, _ds, da)
      Case DBFindEnum.ByForfeitureID
        db.AddSelectParameter("ForfeitureID", Value)
        db.DBSelectQuery(ClearRecords, _ds, da)
    End Select
  End Function

  Public Sub DBFind(ByVal Transactions As TransactionList, ByVal Type As DBFindListEnum)
    Dim trans As Transaction
    Dim db As Database = Globals.GlobalSettings.Database
    Dim da As IDbDataAdapter = Globals.GlobalSettings.Database.TableAdapters.TransactionDetails.DataAdapter

    ' Unlike the other DBFind overloads, this one always starts from an empty list and clears any
    ' select criteria left from earlier calls.
    Me.Clear()
    _iCurrentRow = 0
    db.ResetSelectCriteria()
    Dim iIndex As Integer
    Dim sList As String
    Dim sInList As System.Text.StringBuilder

    ' An empty TransactionList runs no query and leaves the list empty.
    If Transactions.Count > 0 Then

      ' Get the field name to use in the in-list
      Select Case Type
        Case DBFindListEnum.ByDisburseTransactionID
          sList = "DisburseTransactionID"
        Case DBFindListEnum.ByTransactionID
          sList = "TransactionID"
        Case DBFindListEnum.ByRemittanceTransactionID
          sList = "RemittanceTransID"
      End Select

      ' Create the first in-list string
      sInList = New System.Text.StringBuilder
      ' Each batch builds text such as "TransactionID IN (12, 15, 20)" and passes it to the query
      ' as-is.
      sInList.Append(sList)
      sInList.Append(" IN (")

      ' Fill the in-list strings
      For Each trans In Transactions
        ' The value is always the transaction's TransactionID, whichever column the enum chose.
        sInList.Append(trans.TransactionID)
        sInList.Append(", ")

        iIndex += 1

        ' Create a new select statement every 2000 values
        If (iIndex Mod 2000) = 0 Then

          ' Remove the extra ", " from the in-list
          sInList.Remove(sInList.Length - 2, 2)
          ' Add closing paren to the in-list
          sInList.Append(")")

          ' Add the select parameter that performs the query
          db.AddSelectParameter(sInList.ToString, 0, SearchParameter.ParamTestEnum.Passthrough)
          ' Only the first full batch (iIndex = 2000) clears the dataset, so later batches add to
          ' it; with 4500 transactions the queries at 2000 and 4000 run with True then False, and
          ' the last 500 run in the final block.
          db.DBSelectQuery(iIndex = 2000, _ds, da)
          ' Clears the criteria just used so the next batch's IN list does not combine with this
          ' one.
          db.ResetSelectCriteria()

          ' Create a new in-list string
          sInList = New System.Text.StringBuilder
          sInList.Append(sList)
          sInList.Append(" IN (")
        End If

      Next

      ' If there are any transaction details remaining unqueried
      ' create a final SelectParameter to get them all
      If (iIndex Mod 2000) <> 0 Then

        ' Remove the extra ", " from the in-list
        sInList.Remove(sInList.Length - 2, 2)

        ' Add closing paren to the in-list
        sInList.Append(")")

        ' Add the select parameter that performs the query
        db.AddSelectParameter(sInList.ToString, 0, SearchParameter.ParamTestEnum.Passthrough)
        ' True only when this is the first and only batch, e.g. 1500 transactions; after one or
        ' more full batches it is False and the rows are appended.
        db.DBSelectQuery(iIndex < 2000, _ds, da)

      End If

    End If

  End Sub

  Public Function BuildTransactionIDList() As String
    ' Starting with -1 keeps the text valid for an IN test even when the list is empty: no rows
    ' give "(-1)", and IDs 5 and 9 give "(-1,5,9)". Repeated IDs are not removed.
    Dim s As String = "(-1"
    Dim td As TransactionDetail

    For Each td In Me
      s &= "," & td.TransactionID
    Next
    s &= ")"

    Return s
  End Function

  Public Function BuildACHFundingTransactionIDList() As String
    ' Built the same way as BuildTransactionIDList, but from AchFundingTransID.
    Dim s As String = "(-1"
    Dim td As TransactionDetail

    For Each td In Me
      s &= "," & td.AchFundingTransID
    Next
    s &= ")"

    Return s
  End Function

  Public Function BuildRedirectEntityIDList() As String
    ' Built the same way as BuildTransactionIDList, but from RedirectEntityId.
    Dim s As String = "(-1"
    Dim td As TransactionDetail

    For Each td In Me
      s &= "," & td.RedirectEntityId
    Next
    s &= ")"

    Return s
  End Function

  Public Function Find(ByVal Type As FindEnum, ByVal Value As Object) As TransactionDetail
    Dim rows() As dsTransactionDetails.TransactionDetailsRow

    Select Case Type
      Case FindEnum.ByID
        ' Searches only rows already in _table; the value is put into the DataTable filter
        ' expression as text, with quotes added only for the two string searches.
        rows = _table.Select("TransactionDetailID = " & Value.ToString)
      Case FindEnum.ByTransactionID
        rows = _table.Select("TransactionID = " & Value.ToString)
      Case FindEnum.ByCaseNumber
        rows = _table.Select("CaseNumber = '" & Value.ToString & "'")
      Case FindEnum.ByArrestNumberUncancelled
        rows = _table.Select("ArrestNumber = '" & Value.ToString & "' AND BondStatus <> 4")
    End Select

    ' GetUpperBound is the count minus one, so more than one match throws, none returns Nothing
    ' (-1), and exactly one is wrapped.
    If rows.GetUpperBound(0) > 0 Then Throw New Exception("Multiple transaction details found with the same identifier.")
    If rows.GetUpperBound(0) < 0 Then
      Return Nothing
    End If
    Return New TransactionDetail(rows(0))
  End Function

  Public Function FindBondByCitationNumber(ByVal CitationNumber As String, ByVal Bonds As TransactionList, ByVal IgnoreCancelled As Boolean) As TransactionDetail
    Dim rows() As dsTransactionDetails.TransactionDetailsRow
    Dim strFindString As String = String.Empty
    ' Searches only loaded rows whose CitationNumber matches exactly.
    strFindString &= "CitationNumber = '" & CitationNumber & "'"

    rows = _table.Select(strFindString)
    Dim m As Integer = 0
    Dim tdWithoutCancel As dsTransactionDetails.TransactionDetailsRow

    If rows.GetUpperBound(0) >= 0 Then
      For Each row In rows
        ' When IgnoreCancelled is True, it counts rows whose bond status is not Cancelled and
        ' keeps the first one. When it is False, no row is counted, so the method returns Nothing
        ' whenever it does not throw.
        If (IgnoreCancelled = True AndAlso row.BondStatus <> TransactionDetail.BondStatuses.Cancelled) Then
          m += 1
          If tdWithoutCancel Is Nothing Then
            tdWithoutCancel = row
          End If
        End If
      Next
    Else
      If rows.GetUpperBound(0) < 0 OrElse Bonds.Find(rows(0).TransactionID) Is Nothing Then
        Return Nothing
      End If
    End If

    ' Two or more matching rows that are not cancelled are treated as ambiguous: the filter is
    ' logged, then an exception is thrown.
    If (m > 1) Then
      EventLogEntry(Me.GetType, strFindString, EventLogType.Information)
      Throw New Exception("Multiple open bonds found for Citation Number: " & CitationNumber)
    End If

    If rows.GetUpperBound(0) < 0 Then
      EventLogEntry(Me.GetType, "Did not find bond with findstring " & strFindString, EventLogType.Information)
      Return Nothing
    Else
      If Not tdWithoutCancel Is Nothing Then
        Return New TransactionDetail(tdWithoutCancel)
      Else
        Return Nothing
      End If
    End If
  End Function


  Public Function FindBond(ByVal ArrestNumber As String, ByVal WarrantNumber As String, ByVal CitationNumber As String, ByVal CauseNumber As String, ByVal CaseNumber As String, ByVal BondComment As String, ByVal Bonds As TransactionList) As TransactionDetail
    Dim rows() As dsTransactionDetails.TransactionDetailsRow
    Dim strFindString As String = ""

    ' The filter always checks ArrestNumber, WarrantNumber and CitationNumber, even when they are
    ' blank, because strFindString is never empty after this line.
    strFindString &= "ArrestNumber = '" & ArrestNumber & "'"

    If strFindString.Trim.Length > 0 Then
      strFindString &= "AND WarrantNumber = '" & WarrantNumber & "'"
    Else
      strFindString &= "WarrantNumber = '" & WarrantNumber & "'"
    End If

    If strFindString.Trim.Length > 0 Then
      strFindString &= "AND CitationNumber = '" & CitationNumber & "'"
    Else
      strFindString &= "CitationNumber = '" & CitationNumber & "'"
    End If

    ' add this comparison if presented
    If CauseNumber.Trim.Length > 0 Then
      If strFindString.Trim.Length > 0 Then
        strFindString &= "AND CauseNumber = '" & CauseNumber & "'"
      Else
        strFindString &= "CauseNumber = '" & CauseNumber & "'"
      End If
    End If

    rows = _table.Select(strFindString)
    Dim m As Integer = 0
    Dim tdWithoutCancel As dsTransactionDetails.TransactionDetailsRow

    If rows.GetUpperBound(0) >= 0 Then
      For Each row In rows
        ' A row counts only when its parent transaction, looked up in Bonds, has a CommentOrig
        ' equal to the trimmed BondComment; the first such row is the one returned.
        If Bonds.Find(row.TransactionID).CommentOrig = BondComment.Trim Then
          m += 1
          If tdWithoutCancel Is Nothing Then
            tdWithoutCancel = row
          End If
        End If
      Next
    Else
      If rows.GetUpperBound(0) >= 0 AndAlso Bonds.Find(rows(0).TransactionID) IsNot Nothing Then
        If String.Compare(Bonds.Find(rows(0).TransactionID).CommentOrig, BondComment.Trim) <> 0 Then

          Return Nothing

        End If
      Else
        Return Nothing
      End If
    End If


    ' More than one row with a matching comment is ambiguous, so the filter is logged and an
    ' exception is thrown.
    If (m > 1) Then
      EventLogEntry(Me.GetType, strFindString, EventLogType.Information)
      Throw New Exception("Multiple bonds found for bond details ArrestNo: " & ArrestNumber & " Citation Number: " & CitationNumber & " CauseNumber: " & CauseNumber & " Comment: " & BondComment)
    End If

    If rows.GetUpperBound(0) < 0 Then
      EventLogEntry(Me.GetType, "Did not find bond with findstring " & strFindString, EventLogType.Information)
      Return Nothing
    Else
      If Not tdWithoutCancel Is Nothing Then
        Return New TransactionDetail(tdWithoutCancel)
      Else
        Return Nothing
      End If
    End If
  End Function

  Protected Overrides ReadOnly Property ChildItem(ByVal index As Integer) As Object
    Get
      ' Gives the base class the same wrapper that the typed Item property returns.
      Return Item(index)
    End Get
  End Property

  Default Public Overloads Property Item(ByVal index As Integer) As TransactionDetail
    Get
      ' Each read builds a new wrapper around the row, and the index counts filtered rows when a
      ' filter is active.
      If Not _bFilterActive Then
        Return New TransactionDetail(_table(index))
      Else
        Return New TransactionDetail(Me.FilteredRows(index))
      End If
    End Get
    Set(ByVal Value As TransactionDetail)
      ' The list cannot be changed by index; rows come in through Add or DBFind.
      Throw New Exception("Item Set NOT IMPLEMENTED")
    End Set
  End Property

  Public Overrides Sub Add(ByVal value As TransactionDetail)
    ' The check is for the exact type, so an object of a class derived from TransactionDetail is
    ' rejected.
    If value.GetType Is GetType(TransactionDetail) Then
      _table.AddTransactionDetailsRow(value.DataRow)
    Else
      Throw New Exception("Bad data type")
    End If
  End Sub

  Public Overrides Sub Remove(ByVal value As Object)
    ' Casts to TransactionDetail, so an argument of any other type fails before the search.
    Remove(CType(value, TransactionDetail))
  End Sub
  Public Overrides Function Remove(ByVal value As TransactionDetail) As Boolean
    ' cannot delete if filter is active
    If _bFilterActive Then
      Throw New Exception("Remove attempted with filter active")
    End If

    Dim row As dsTransactionDetails.TransactionDetailsRow
    ' cannot remove filtered view of rows
    For Each row In _table.Rows
      ' Finds the row by TransactionDetailID and not by reference, because each wrapper from Item
      ' or the enumerator is a new object.
      If row.TransactionDetailID = value.TransactionDetailID Then
        ' DataRowCollection.Remove takes the row out of the table instead of marking it deleted,
        ' so an update through the adapter sends no delete for it. Return True leaves the loop at
        ' once after the collection has changed.
        _table.Rows.Remove(row)
        Return True
      End If
    Next row
    Return False
  End Function

  Public Overrides Function GetEnumerator() As System.Collections.Generic.IEnumerator(Of TransactionDetail)
    ' Reads the live table by index and uses the parent's filter state when Current is read.
    Return New TransactionDetailEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, False)
  End Function

  Public Overrides Function GetLockedEnumerator() As System.Collections.Generic.IEnumerator(Of TransactionDetail)
    ' Takes a snapshot of the rows that match the current filter and sort, so adding or removing
    ' rows during the loop does not shift what it visits.
    Return New TransactionDetailEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, True)
  End Function

  Public Class TransactionDetailEnumerator
    Implements IEnumerator(Of TransactionDetail)

    ''' <summary>
    ''' Starts at -1 so that the first MoveNext moves to row 0.
    ''' </summary>
    Private _iCurrentRow As Integer = -1
    Private _ParentList As TransactionDetailList
    Private _rows As List(Of DataRow)
    Private _IsLocked As Boolean

    ''' <summary>
    ''' Nothing to release, because the enumerator holds only references and an index.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
    End Sub

    Sub New(ByVal table As dsTransactionDetails.TransactionDetailsDataTable, ByVal ParentList As TransactionDetailList, ByVal filter As String, ByVal sort As String, ByVal IsLocked As Boolean)
      ' The filter and sort arguments are used only for a locked snapshot; an unlocked enumerator
      ' reads rows in table order through the parent.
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

    Public ReadOnly Property Current() As TransactionDetail Implements System.Collections.Generic.IEnumerator(Of TransactionDetail).Current
      Get
        ' A locked enumerator reads from its own snapshot. An unlocked one reads the parent's
        ' filtered rows, or the whole table, at the time Current is called.
        If _IsLocked Then
          Return New TransactionDetail(_rows(_iCurrentRow))
        Else
          If _ParentList.IsFilterActive Then
            Return New TransactionDetail(_ParentList.FilteredRows(_iCurrentRow))
          Else
            Return New TransactionDetail(_ParentList._table(_iCurrentRow))
          End If
        End If
      End Get
    End Property

    Public Function MoveNext() As Boolean Implements System.Collections.IEnumerator.MoveNext
      _iCurrentRow += 1
      If _IsLocked Then
        ' Stops after the last row in the snapshot; the unlocked path checks the parent's Count on
        ' each call, so it sees rows that change while iterating.
        If _iCurrentRow > _rows.Count - 1 Then Return False
        Return True
      Else
        If _iCurrentRow > _ParentList.Count - 1 Then Return False
        Return True
      End If
    End Function

    Public Sub Reset() Implements System.Collections.IEnumerator.Reset
      ' Going back to -1 lets the next MoveNext start at the first row again; a locked snapshot is
      ' not taken again.
      _iCurrentRow = -1
    End Sub

  End Class

End Class
