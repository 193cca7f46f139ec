' Wraps rows of two typed datasets in business objects. CustomerDetailList loads customer detail
' rows from the database into its own dataset through Globals.GlobalSettings.Database. It then
' hands out CustomerDetail wrappers, built fresh from those rows on each access, either by index
' or through an enumerator that reads the live table or a snapshot taken when it was created.
' CustomerEntity wraps a single customer entity row, filling defaults when it creates that row. It
' also keeps derived columns (the Soundex of the last name, the parsed SSN number and prefix, the
' booking ID string) in step with the values they come from. Both classes pass their dataset,
' table or row to base-class fields in their constructors.
Option Explicit On

''' <summary>
''' Collection of CustomerDetail objects backed by one dsCustomerDetails dataset. The rows live in
''' _table, and each read wraps a row in a new CustomerDetail, so two reads of the same index return
''' different wrapper objects over the same row.
''' </summary>
Public Class CustomerDetailList
  Inherits TableCollectionBase(Of CustomerDetail)

  Protected _ds As clDatabase.dsCustomerDetails
  Protected _table As clDatabase.dsCustomerDetails.CustomerDetailsDataTable

  Public Sub New()
    MyBase.New()
    _ds = New clDatabase.dsCustomerDetails
    _table = _ds.CustomerDetails

    'this is for setting the dataSets negative ID seed
    For Each col As System.Data.DataColumn In _ds.Tables(0).Columns
      If col.AutoIncrement Then
        col.AutoIncrementSeed = -1
        col.AutoIncrementStep = -1
        Exit For
      End If
    Next

    ' The base class receives the same dataset and table, so base operations such as Clear and
    ' filtering act on the rows this class reads.
    MyBase._Baseds = _ds
    MyBase.Basetable = _table
  End Sub

  ''' <summary>
  ''' The new detail is built against this list's dataset, but Add must still be called for its row
  ''' to join _table.
  ''' </summary>
  Public Function NewCustomerDetail() As CustomerDetail
    Return New CustomerDetail(_ds)
  End Function

  Public Enum DBFindEnum
    ByID = 1
    All = 2
    ByEntityID = 3
    ByPriceListID = 4
    ByBulkPriceListID = 5
    ByEntityIDList = 6
    ByWebPackEmailCode = 7
    ByVendingLocationID = 8
    ByPriceListIDList = 9
  End Enum

  ''' <summary>
  ''' Shorthand that always clears previously loaded rows before the query runs.
  ''' </summary>
  Public Function DBFind(ByVal Type As DBFindEnum, Optional ByVal Value As Object = Nothing) As Object
    Return DBFind(True, Type, Value)
  End Function

  ''' <summary>
  ''' Fills _ds with the rows matching the chosen criterion and always returns Nothing; callers read
  ''' the results through the list itself. With ClearRecords False, new results are added to rows
  ''' already loaded. Value is ignored for All, which selects every DetailID greater than 0.
  ''' </summary>
  Public Function DBFind(ByVal ClearRecords As Boolean, ByVal Type As DBFindEnum, ByVal Value As Object) As Object
    With Globals.GlobalSettings.Database
      Dim DataAdapter As System.Data.IDbDataAdapter = Globals.GlobalSettings.Database.TableAdapters.CustomerDetails.DataAdapter
      If ClearRecords Then MyBase.Clear()
      ' Resets the base cursor so that iteration after a new load starts from the first row.
      MyBase._iCurrentRow = 0
      Select Case Type
        Case DBFindEnum.ByID
          .DBSelectQuery(ClearRecords, _ds, DataAdapter, "DetailID", Value, clDatabase.SearchParameter.ParamTestEnum.Equal)
        Case DBFindEnum.All
          .DBSelectQuery(ClearRecords, _ds, DataAdapter, "DetailID", "0", clDatabase.SearchParameter.ParamTestEnum.GreaterThan)
        Case DBFindEnum.ByEntityID
          .DBSelectQuery(ClearRecords, _ds, DataAdapter, "EntityID", Value, clDatabase.SearchParameter.ParamTestEnum.Equal)
        Case DBFindEnum.ByPriceListID
          .DBSelectQuery(ClearRecords, _ds, DataAdapter, "PriceListID", Value, clDatabase.SearchParameter.ParamTestEnum.Equal)
        Case DBFindEnum.ByBulkPriceListID
          .DBSelectQuery(ClearRecords, _ds, DataAdapter, "BulkPriceListID", Value, clDatabase.SearchParameter.ParamTestEnum.Equal)
        ' The two list variants pass Value with the InList test, so Value holds several IDs rather
        ' than one.
        Case DBFindEnum.ByEntityIDList
          .DBSelectQuery(ClearRecords, _ds, DataAdapter, "EntityID", Value, clDatabase.SearchParameter.ParamTestEnum.InList)
        Case DBFindEnum.ByWebPackEmailCode
          .DBSelectQuery(ClearRecords, _ds, DataAdapter, "WebPackEmailCode", Value, clDatabase.SearchParameter.ParamTestEnum.Equal)
        Case DBFindEnum.ByVendingLocationID
          .DBSelectQuery(ClearRecords, _ds, DataAdapter, "VendingLocationID", Value, clDatabase.SearchParameter.ParamTestEnum.Equal)
        Case DBFindEnum.ByPriceListIDList
          .DBSelectQuery(ClearRecords, _ds, DataAdapter, "PriceListID", Value, clDatabase.SearchParameter.ParamTestEnum.InList)
      End Select
      Return Nothing
    End With
  End Function

  ''' <summary>
  ''' Searches only rows already loaded into _table, not the database. DataTable.Select returns an
  ''' empty array when nothing matches, whose upper bound is -1, so the method returns Nothing. For
  ''' one match the upper bound is 0 and the row is wrapped; for two or more it is 1 or higher and
  ''' an exception is thrown.
  ''' </summary>
  Public Function Find(ByVal EntityID As Integer) As CustomerDetail
    Dim rows As clDatabase.dsCustomerDetails.CustomerDetailsRow() = CType(_table.Select("EntityID = " & EntityID), clDatabase.dsCustomerDetails.CustomerDetailsRow())
    If rows.GetUpperBound(0) > 0 Then Throw New Exception("Multiple details found with the same identifier.")
    If rows.GetUpperBound(0) < 0 Then Return Nothing
    Return New CustomerDetail(rows(0))
  End Function

  Public Enum BuildListEnum
    CustomerID
    PriceListID
  End Enum

  ''' <summary>
  ''' Builds a parenthesized, comma-separated list of distinct values taken from the details in
  ''' enumeration order. The leading -1 means an empty list still yields "(-1)" instead of "()". For
  ''' example, details with EntityIDs 5, 7 and 5 give "(-1,5,7)". Duplicates are compared as
  ''' strings.
  ''' </summary>
  Public Function BuildList(ByVal ListType As BuildListEnum) As String
    Dim Values As New System.Collections.ArrayList
    Dim sb As New System.Text.StringBuilder
    sb.Append("(-1")
    For Each Detail As CustomerDetail In Me
      Dim Str As String = String.Empty
      Select Case ListType
        Case BuildListEnum.CustomerID : Str = CStr(Detail.EntityID)
        Case BuildListEnum.PriceListID : Str = CStr(Detail.PriceListID)
        Case Else : Throw New NotImplementedException
      End Select
      If Not Values.Contains(Str) Then
        sb.Append(String.Format(",{0}", Str))
        Values.Add(Str)
      End If
    Next
    sb.Append(")")
    Return sb.ToString
  End Function

  'shouldn't need this method 'cause of base class
  Protected Overrides ReadOnly Property ChildItem(ByVal index As Integer) As Object
    Get
      Return Me.Item(index)
    End Get
  End Property

  ''' <summary>
  ''' When a base filter is active, index counts positions in FilteredRows rather than in the full
  ''' table, so the same index can name different rows depending on the filter.
  ''' </summary>
  Public Overloads Property Item(ByVal index As Integer) As CustomerDetail
    Get
      If Not MyBase._bFilterActive Then
        Dim row As clDatabase.dsCustomerDetails.CustomerDetailsRow = _table(index)
        Return New CustomerDetail(row)
      Else
        Dim row As clDatabase.dsCustomerDetails.CustomerDetailsRow = CType(MyBase.FilteredRows(index), clDatabase.dsCustomerDetails.CustomerDetailsRow)
        Dim cust As New CustomerDetail(row)
        MyBase.FilteredRows(index) = row
        Return cust
      End If
    End Get
    Set(ByVal Value As CustomerDetail)
      ' Assigning through the indexer always throws; rows enter the list only through Add.
      Throw New Exception("Item Set NOT IMPLEMENTED")
    End Set
  End Property

  ''' <summary>
  ''' The type check compares exact types, so an instance of a class derived from CustomerDetail is
  ''' rejected with "Bad data type".
  ''' </summary>
  Overrides Sub Add(ByVal value As CustomerDetail)
    If value.GetType Is GetType(CustomerDetail) Then
      Dim v As CustomerDetail = value
      _table.AddCustomerDetailsRow(CType(v.DataRow, clDatabase.dsCustomerDetails.CustomerDetailsRow))
    Else
      Throw New Exception("Bad data type")
    End If

  End Sub

  Overrides Sub Remove(ByVal value As Object)
    ' CType throws InvalidCastException when value is not a CustomerDetail.
    Remove(CType(value, CustomerDetail))
  End Sub

  ''' <summary>
  ''' Matches on DetailID and removes at most the first matching row, returning False when none
  ''' matches. Rows.Remove takes the row out of the table rather than marking it Deleted. Exit For
  ''' stops the For Each right after the collection changes, so enumeration never continues over the
  ''' modified collection. The method refuses to run while a filter is active.
  ''' </summary>
  Public Overrides Function Remove(ByVal value As CustomerDetail) As Boolean
    If _bFilterActive Then Throw New Exception("Remove attempted with filter active")
    Dim b As Boolean
    For Each row As clDatabase.dsCustomerDetails.CustomerDetailsRow In _table.Rows
      If row.DetailID = value.DetailID Then
        _table.Rows.Remove(row)
        b = True
        Exit For
      End If
    Next
    Return b
  End Function

  ''' <summary>
  ''' Live enumerator that reads the parent's current rows at each step. The filter and sort
  ''' arguments are used only by the locked form.
  ''' </summary>
  Public Overrides Function GetEnumerator() As System.Collections.Generic.IEnumerator(Of CustomerDetail)
    Return New CustomerDetailEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, False)
  End Function

  ''' <summary>
  ''' Locked enumerator that works over a snapshot of rows taken now, so later adds or removes in
  ''' the table do not shift which rows it visits.
  ''' </summary>
  Public Overrides Function GetLockedEnumerator() As System.Collections.Generic.IEnumerator(Of CustomerDetail)
    Return New CustomerDetailEnumerator(_table, Me, _sCurrentFilter, _sCurrentSort, True)
  End Function

  ''' <summary>
  ''' Position starts at -1, so the first MoveNext lands on row 0, and reading Current before any
  ''' MoveNext indexes -1.
  ''' </summary>
  Public Class CustomerDetailEnumerator
    Implements System.Collections.Generic.IEnumerator(Of CustomerDetail)

    Private _iCurrentRow As Integer = -1
    Private _ParentList As CustomerDetailList
    Private _rows As Generic.List(Of DataRow)
    Private _IsLocked As Boolean

    Public Sub Dispose() Implements System.IDisposable.Dispose
    End Sub

    Public Sub New(ByVal table As clDatabase.dsCustomerDetails.CustomerDetailsDataTable, ByVal ParentList As CustomerDetailList, ByVal filter As String, ByVal sort As String, ByVal IsLocked As Boolean)
      If IsLocked Then
        ' Snapshot of current (non-deleted) rows that match the filter, ordered by the sort
        ' expression. Only the locked form takes it; the unlocked form leaves _rows as Nothing.
        _rows = New Generic.List(Of DataRow)(table.Select(filter, sort, DataViewRowState.CurrentRows))
        Me._IsLocked = IsLocked
      End If
      Me._ParentList = ParentList
    End Sub

    Private ReadOnly Property Current1() As Object Implements System.Collections.IEnumerator.Current
      Get
        Return Me.Current
      End Get
    End Property

    ''' <summary>
    ''' Builds a new CustomerDetail from the row at the current position. It reads the snapshot when
    ''' locked, and otherwise the parent's filtered rows or its full table, depending on whether a
    ''' filter is active at the time of the read.
    ''' </summary>
    Public ReadOnly Property Current() As CustomerDetail Implements System.Collections.Generic.IEnumerator(Of CustomerDetail).Current
      Get
        If _IsLocked Then
          Dim row As clDatabase.dsCustomerDetails.CustomerDetailsRow = CType(_rows(_iCurrentRow), clDatabase.dsCustomerDetails.CustomerDetailsRow)
          Dim cust As New CustomerDetail(row)
          _rows(_iCurrentRow) = row
          Return cust
        Else
          If _ParentList.IsFilterActive Then
            Dim row As clDatabase.dsCustomerDetails.CustomerDetailsRow = CType(_ParentList.FilteredRows(_iCurrentRow), clDatabase.dsCustomerDetails.CustomerDetailsRow)
            Dim cust As New CustomerDetail(row)
            _ParentList.FilteredRows(_iCurrentRow) = row
            Return cust
          Else
            Dim row As clDatabase.dsCustomerDetails.CustomerDetailsRow = _ParentList._table.Item(_iCurrentRow)
            Return New CustomerDetail(row)
          End If
        End If

      End Get

    End Property

    ''' <summary>
    ''' The unlocked bound is the parent's Count, checked again at each step, so rows added or
    ''' removed during iteration change how far it runs.
    ''' </summary>
    Public Function MoveNext() As Boolean Implements System.Collections.IEnumerator.MoveNext
      _iCurrentRow += 1
      If _IsLocked Then
        If _iCurrentRow > _rows.Count - 1 Then Return False
      Else
        If _iCurrentRow > _ParentList.Count - 1 Then Return False
      End If
      Return True
    End Function

    Public Sub Reset() Implements System.Collections.IEnumerator.Reset
      _iCurrentRow = -1
    End Sub

  End Class

End Class

''' <summary>
''' Business object over a single CustomerEntitiesRow. Each property reads or writes a column
''' directly, and string setters pass through TruncateStringForDB before storing.
''' </summary>
Public Class CustomerEntity
  Inherits TableBase

	Public Enum EthnicGroupEnum
		Unspecified = 0
		Native_American = 1
		Arabic = 2
		Black = 3
		Hispanic = 4
		Oriental = 5
		White = 6
	End Enum

	Protected _row As clDatabase.dsCustomerEntities.CustomerEntitiesRow

	''' <summary>
	''' Creates a row in a private new dataset. The other constructors either wrap an existing row
	''' without changing it, or add a new row to a caller's dataset.
	''' </summary>
	Public Sub New()
    NewPrep()
    Dim ds As New clDatabase.dsCustomerEntities
    NewData(ds)
    NewPost()
  End Sub

  Public Sub New(ByRef row As clDatabase.dsCustomerEntities.CustomerEntitiesRow)
    NewPrep()
    _row = row
    MyBase._Baserow = _row
    NewPost()
  End Sub

  Public Sub New(ByRef ds As clDatabase.dsCustomerEntities)
    NewPrep()
    NewData(ds)
    NewPost()
  End Sub

  ''' <summary>
  ''' Every column gets a default before the row is added to the table, so the row never enters the
  ''' table half-filled. Assigning Nothing to the numeric columns stores their zero value. Validate
  ''' rejects the zero CustomerSiteID and TransactionID, so both must be set to positive values
  ''' before Validate runs.
  ''' </summary>
  Public Sub NewData(ByRef ds As clDatabase.dsCustomerEntities)
    _row = ds.CustomerEntities.NewCustomerEntitiesRow
    MyBase._Baserow = _row
    _row.CustomerSiteID = Nothing
    _row.TransactionID = Nothing
    _row.SSN = Nothing
    _row.SSNString = ""
    _row.SSNPrefix = ""
    _row.BookingID = Nothing
    _row.BookingIDString = ""
    _row.FirstName = ""
    _row.MiddleName = ""
    _row.LastName = ""
    _row.SurName = ""
    _row.Location1 = ""
    _row.Location2 = ""
    _row.Location3 = ""
    _row.Location4 = ""
    _row.BalanceAfter = Nothing
    _row.SoundexLastName = "0"
    _row.ForeignReceiptNumber = ""
    _row.ForeignTaxAmount = Nothing
    _row.UserID = Nothing
    _row.IsVerified = Nothing
    _row.BoxCode = ""
    _row.PickerID = Nothing
		_row.DatePicked = "1/1/1900"
		_row.DateVerified = #1/1/1900#
		_row.StartOverUserID = ""
		_row.PostingID = Nothing
    ds.CustomerEntities.AddCustomerEntitiesRow(_row)
  End Sub

  Public Property DatePicked() As Date
    Get
      Return _row.DatePicked
    End Get
    Set(ByVal value As Date)
      _row.DatePicked = value
    End Set
  End Property

  Public Property DateVerified() As Date
    Get
      Return _row.DateVerified
    End Get
    Set(ByVal value As Date)
      _row.DateVerified = value
    End Set
  End Property

  Public Property PickerID() As Integer
    Get
      Return _row.PickerID
    End Get
    Set(ByVal value As Integer)
      _row.PickerID = value
    End Set
  End Property

  Public ReadOnly Property CustomerEntityID() As Long
    Get
      Return _row.CustomerEntityID
    End Get
  End Property

  Public Property CustomerSiteID() As Integer
    Get
      Return _row.CustomerSiteID
    End Get
    Set(ByVal Value As Integer)
      _row.CustomerSiteID = Value
    End Set
  End Property

  Public Property TransactionID() As Integer
    Get
      Return _row.TransactionID
    End Get
    Set(ByVal Value As Integer)
      _row.TransactionID = Value
    End Set
  End Property

  Public Property BalanceAfter() As Integer
    Get
      Return _row.BalanceAfter
    End Get
    Set(ByVal Value As Integer)
      _row.BalanceAfter = Value
    End Set
  End Property

  ''' <summary>
  ''' Formats "Last Sur,  First M" with two spaces after the comma, keeping only the first letter of
  ''' the middle name and dropping empty parts. For example, LastName "Doe", SurName "Jr", FirstName
  ''' "Jane" and MiddleName "Marie" give "Doe Jr,  Jane M".
  ''' </summary>
  Public ReadOnly Property Name() As String
    Get
      Dim First As String = _row.FirstName.Trim
      Dim Last As String = _row.LastName.Trim
      Dim M_I As String
      If _row.MiddleName.Trim.Length > 0 Then
        M_I = " " & _row.MiddleName.Trim.Substring(0, 1)
      Else
        M_I = ""
      End If
      Dim Sur As String
      If _row.SurName.Trim.Length > 0 Then
        Sur = " " & _row.SurName.Trim
      Else
        Sur = ""
      End If
      Return Last & Sur & ",  " & First & M_I
    End Get
  End Property

  Public Overridable ReadOnly Property DisplayName() As String
    Get
      Return SSNString & " : " & Name
    End Get
  End Property

  Public Overridable ReadOnly Property DisplayLocation() As String
    Get
      ' Parts are always joined with single spaces, so empty locations leave extra spaces in the
      ' result.
      Return Location1 & " " & Location2 & " " & Location3 & " " & Location4
    End Get
  End Property

  ''' <summary>
  ''' Chooses the receipt text from the global user option; three of the options give DisplayName.
  ''' For Last4IDAndName, an SSNString of "AB12345" gives "2345 : " followed by Name, while one
  ''' shorter than four characters falls back to DisplayName. An option not listed returns Nothing.
  ''' </summary>
  Public Overridable ReadOnly Property ReceiptName() As String
    Get
      Select Case Globals.GlobalSettings.UserOptions.ReceiptName
        Case UserOptions.ReceiptNameEnum.DefaultFormat
          Return DisplayName
        Case UserOptions.ReceiptNameEnum.FullIDAndName
          Return DisplayName
        Case UserOptions.ReceiptNameEnum.FullIDNameSSNAndAddr
          Return DisplayName
        Case UserOptions.ReceiptNameEnum.NameOnly
          Return Name
        Case UserOptions.ReceiptNameEnum.Last4IDAndName
          If SSNString.Length() >= 4 Then
            Return SSNString.Substring(SSNString.Length() - 4) & " : " & Name
          Else
            Return DisplayName
          End If
      End Select
      Return Nothing
    End Get
  End Property


  Public Property FirstName() As String
    Get
      Return _row.FirstName
    End Get
    Set(ByVal Value As String)
      _row.FirstName = TruncateStringForDB(_row, "FirstName", Value)
    End Set
  End Property

  Public Property MiddleName() As String
    Get
      Return _row.MiddleName
    End Get
    Set(ByVal Value As String)
      _row.MiddleName = TruncateStringForDB(_row, "MiddleName", Value)
    End Set
  End Property

  Public Property LastName() As String
    Get
      Return _row.LastName
    End Get
    Set(ByVal Value As String)
      _row.LastName = TruncateStringForDB(_row, "LastName", Value)
      ' SoundexLastName is read-only, so this setter is its only writer and keeps it matched to
      ' the stored last name.
      _row.SoundexLastName = TruncateStringForDB(_row, "SoundexLastName", SoundEx(Value), False)
    End Set
  End Property

  Public Property SurName() As String
    Get
      Return _row.SurName
    End Get
    Set(ByVal Value As String)
      _row.SurName = TruncateStringForDB(_row, "SurName", Value)
    End Set
  End Property

  Public Property Location1() As String
    Get
      Return _row.Location1
    End Get
    Set(ByVal Value As String)
      _row.Location1 = TruncateStringForDB(_row, "Location1", Value)
    End Set
  End Property

  Public Property Location2() As String
    Get
      Return _row.Location2
    End Get
    Set(ByVal Value As String)
      _row.Location2 = TruncateStringForDB(_row, "Location2", Value)
    End Set
  End Property

  Public Property Location3() As String
    Get
      Return _row.Location3
    End Get
    Set(ByVal Value As String)
      _row.Location3 = TruncateStringForDB(_row, "Location3", Value)
    End Set
  End Property

  Public Property Location4() As String
    Get
      Return _row.Location4
    End Get
    Set(ByVal Value As String)
      _row.Location4 = TruncateStringForDB(_row, "Location4", Value)
    End Set
  End Property

  Public Property SSNString() As String
    Get
      Return _row.SSNString.Trim()
    End Get
    Set(ByVal Value As String)
      ' The number and prefix are taken from the stored, possibly truncated, value and not from
      ' the raw input. The regex excludes strings such as "1.5" or "-3" that IsNumeric alone would
      ' accept.
      _row.SSNString = TruncateStringForDB(_row, "SSNString", Value)
      _row.SSN = 0
      _row.SSNPrefix = ""
      Dim IsLong As New System.Text.RegularExpressions.Regex("^\d+$")
      If IsNumeric(_row.SSNString) AndAlso IsLong.IsMatch(_row.SSNString) Then
        _row.SSN = CLng(_row.SSNString)
      Else
        ' Mid is 1-based. Starting at 2, the loop finds the longest all-digit suffix that leaves a
        ' non-empty prefix. For "AB12345", position 2 gives "B12345" (no match) and position 3
        ' gives "12345", so SSN becomes 12345 and SSNPrefix "AB". An empty string or one without
        ' trailing digits leaves SSN 0 and SSNPrefix empty. A digit run too long for a Long makes
        ' CLng throw an OverflowException.
        For I As Integer = 2 To _row.SSNString.Length()
          If IsNumeric(Mid(_row.SSNString, I)) AndAlso IsLong.IsMatch(Mid(_row.SSNString, I)) Then
            _row.SSN = CLng(Mid(_row.SSNString, I))
            _row.SSNPrefix = TruncateStringForDB(_row, "SSNPrefix", Mid(_row.SSNString, 1, I - 1), False)
            Exit For
          End If
        Next
      End If
    End Set
  End Property


  Public Property BookingID() As Long
    Get
      Return _row.BookingID
    End Get
    Set(ByVal Value As Long)
      ' BookingIDString has no setter of its own and is always rewritten here, so it mirrors the
      ' numeric ID.
      _row.BookingID = Value
      _row.BookingIDString = TruncateStringForDB(_row, "BookingIDString", Value.ToString, False)
    End Set
  End Property

	Public ReadOnly Property BookingIDString() As String
		Get
			Return _row.BookingIDString
		End Get
	End Property

	Public ReadOnly Property SoundexLastName() As String
		Get
			Return _row.SoundexLastName
		End Get
	End Property

	Public Property ForeignTaxAmount() As Double
		Get
			Return _row.ForeignTaxAmount
		End Get
		Set(ByVal Value As Double)
			_row.ForeignTaxAmount = Value
		End Set
	End Property

	Public Property ForeignReceiptNumber() As String
		Get
			Return _row.ForeignReceiptNumber
		End Get
		Set(ByVal Value As String)
			_row.ForeignReceiptNumber = TruncateStringForDB(_row, "ForeignReceiptNumber", Value, False)
		End Set
	End Property

	Public Property UserID() As Integer
		Get
			Return _row.UserID
		End Get
		Set(ByVal Value As Integer)
			_row.UserID = Value
		End Set
	End Property

	Public Property IsVerified() As Boolean
		Get
			Return _row.IsVerified
		End Get
		Set(ByVal Value As Boolean)
			_row.IsVerified = Value
		End Set
	End Property

	Public Property BoxCode() As String
		Get
			Return _row.BoxCode
		End Get
		Set(ByVal Value As String)
			_row.BoxCode = TruncateStringForDB(_row, "BoxCode", Value, False)
		End Set
	End Property

	Public Property StartOverUserID() As String
		Get
			Return _row.StartOverUserID
		End Get
		Set(ByVal Value As String)
			_row.StartOverUserID = TruncateStringForDB(_row, "StartOverUserID", Value, False)
		End Set

	End Property

	Public Property PostingID() As Integer
		Get
			Return _row.PostingID
		End Get
		Set(value As Integer)
			_row.PostingID = value
		End Set
	End Property

	''' <summary>
	''' Both IDs must be 1 or greater; the zero defaults from NewData fail here.
	''' </summary>
	Protected Overrides Sub Validate()
		If _row.CustomerSiteID < 1 Then Throw New ArgumentException("CustomerSiteID must be specified.")
		If _row.TransactionID < 1 Then Throw New ArgumentException("TransactionID must be specified.")
	End Sub

	''' <summary>
	''' Saving goes through the base handler, using the shared adapter for customer entities.
	''' </summary>
	Protected Overrides Sub DBSave(ByRef rows() As DataRow)
		MyBase.DBSaveHandler(Globals.GlobalSettings.Database.TableAdapters.CustomerEntities.DataAdapter, rows)
	End Sub

	Protected Overrides Sub DBNewPost()
	End Sub

End Class
