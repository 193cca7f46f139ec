' Wraps one typed vendor-details row and exposes its columns as properties that read and write
' that row directly. Each constructor brackets its row setup between NewPrep and NewPost. A
' constructor either creates a defaulted row inside a dataset or wraps an existing row. TableBase
' reaches the same row through _Baserow and calls Validate and DBSave when saving.
Imports clDatabase
Imports libLockdown.modMisc

''' -----------------------------------------------------------------------------
''' Class	: VendorDetail
''' 
''' -----------------------------------------------------------------------------
''' <summary>
''' Managed vendor detail data object
''' </summary>
''' -----------------------------------------------------------------------------
Public Class VendorDetail
    Inherits TableBase

    ''' <summary>
    ''' Only Unspecified exists, and its value 0 matches the default Type written by NewData.
    ''' </summary>
    Public Enum VendorDetailType
        Unspecified
    End Enum

#Region "Private Data"
  ''' <summary>
  ''' The row every property reads and writes; each constructor also stores it in _Baserow so the
  ''' base class works on the same row.
  ''' </summary>
  Protected _row As dsVendorDetails.VendorDetailsRow
#End Region

#Region "Constructors"
  ''' <summary>
  ''' Creates a private dataset, so the new row belongs to no list's table.
  ''' </summary>
  Public Sub New()
    MyBase.New()

    NewPrep()
    Dim ds As New clDatabase.dsVendorDetails
    NewData(ds)

    NewPost()

  End Sub

  ''' <summary>
  ''' Wraps an existing row without applying defaults; edits go straight to that row.
  ''' </summary>
  Public Sub New(ByRef row As dsVendorDetails.VendorDetailsRow)
    NewPrep()
    _row = row
    _Baserow = _row
    NewPost()

  End Sub

  ''' <summary>
  ''' Adds a defaulted row to the caller's dataset; VendorDetailList.NewVendorDetail relies on this
  ''' so the row shows up in the list at once.
  ''' </summary>
  Public Sub New(ByRef ds As dsVendorDetails)
    NewPrep()
    NewData(ds)
    NewPost()
  End Sub

#End Region

  ''' -----------------------------------------------------------------------------
  ''' <summary>
  ''' Generates a new row for new data.  Poorly names since everything in this 
  ''' NewData method and in the "side" constructors should be done the same.
  ''' </summary>
  ''' -----------------------------------------------------------------------------
  Public Sub NewData(ByRef ds As dsVendorDetails)
    ' The row stays detached until AddVendorDetailsRow below, so every column has its default
    ' before it joins the table.
    _row = ds.VendorDetails.NewVendorDetailsRow
    _Baserow = _row

    'Data-ize the row
    'SET DEFAULT VALUES FOR EACH COLUMN
    _row.EntityID = 0
    _row.Code = ""
    _row.Type = 0
    _row.SubAccount = ""
    _row.BlanketAward = ""
    ' Day and month are both 1, so the parse gives the same date under either date order.
    _row.ExpiryDate = CDate("1/1/1800")

    ds.VendorDetails.AddVendorDetailsRow(_row)

  End Sub

  Public ReadOnly Property DetailID() As Long
    Get
      ' For rows created in a VendorDetailList this is a negative temporary value from the list's
      ' autoincrement settings.
      Return _row.DetailID
    End Get
  End Property

  Public Property EntityID() As Long
    Get
      Return _row.EntityID
    End Get
    Set(ByVal Value As Long)
      ' Zero passes here and is the NewData default, but Validate rejects anything below 1, so a
      ' real EntityID must be set before saving.
      If Value >= 0 Then _row.EntityID = Value Else Throw New ArgumentException("EntityID cannot be negative.")
    End Set
  End Property

  Public Property Code() As String
    Get
      ' Trims on read only; any padding stays in the stored value.
      Return _row.Code.Trim()
    End Get
    Set(ByVal Value As String)
      ' The row and column name go to TruncateStringForDB, and its result is what gets stored.
      _row.Code = TruncateStringForDB(_row, "Code", Value, False)

    End Set
  End Property

  Public Property [Type]() As VendorDetailType
    Get
      Return CType(_row.Type, VendorDetailType)
    End Get
    Set(ByVal Value As VendorDetailType)
      ' The enum is stored as its integer value, so Unspecified is written as 0.
      _row.Type = CType(Value, Integer)
    End Set
  End Property

  Public Property SubAccountNumber() As String
    Get
      Return _row.SubAccount
    End Get
    Set(ByVal Value As String)
      _row.SubAccount = TruncateStringForDB(_row, "SubAccount", Value, False)
    End Set
  End Property

  Public Property BlanketAward() As String
    Get
      Return _row.BlanketAward
    End Get
    Set(ByVal Value As String)
      _row.BlanketAward = TruncateStringForDB(_row, "BlanketAward", Value, False)
    End Set
  End Property

  Public Property ExpiryDate() As Date
    Get
      Return _row.ExpiryDate
    End Get
    Set(ByVal Value As Date)
      _row.ExpiryDate = Value
    End Set
  End Property

#Region " Base Methods "
  Protected Overrides Sub Validate()

    ' A row still holding the NewData default of 0 fails here.
    If _row.EntityID < 1 Then
      Throw New ArgumentException("EntityID must be specified.")
    End If
  End Sub

  Protected Overrides Sub DBSave(ByRef rows() As DataRow)
    ' The rows go to the shared VendorDetails adapter held in global settings.
    DBSaveHandler(libLockdown.Globals.GlobalSettings.Database.TableAdapters.VendorDetails.DataAdapter, rows)
  End Sub

#End Region


End Class
