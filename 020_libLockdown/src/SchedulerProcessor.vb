''' <summary>
''' Holds one commissary balance together with the FinancialEntity it belongs to and the kind of
''' source it came from. One of four constructors sets the values once, and read-only properties
''' expose them. Two constructors store the balance as given. The CollectBalance constructor copies
''' the amount and IDs from a web-service record after checking that the resident GUIDs match. The
''' SELROLORProperty constructor reads the entity's Main balance only after an account inquiry
''' succeeds. CommissarySourceHash files arrays of these sources under an Integer entity key, and
''' the two FileInfo comparers order files by creation time or by name for sorting.
''' </summary>
Public Class CommissaryBalanceSource
  ''' <summary>
  ''' Records which constructor made the instance: Local for the plain balance constructor, Remote
  ''' for both the remote-ID and CollectBalance constructors, and SELROLORProperty for the inquiry
  ''' constructor.
  ''' </summary>
  Enum Types
    Local
    Remote
    SELROLORProperty
  End Enum

  Private _Entity As FinancialEntity
  Private _Balance As Integer
  Private _Type As Types
  Private _BalanceID As Integer
  Private _RemoteEntityID As Integer

  Public Sub New(ByVal Balance As Integer, ByVal Entity As FinancialEntity)
    If Entity Is Nothing Then Throw New Exception("Entity cannot be null")

    _Balance = Balance
    _Entity = Entity
    _Type = Types.Local
    _BalanceID = 0 'In this case, a balance id of 0 means don't process as a transaction
    _RemoteEntityID = 0
  End Sub

  Public Sub New(ByVal Balance As Integer, ByVal Entity As FinancialEntity, ByVal RemoteEntityID As Integer)
    _Balance = Balance
    _Entity = Entity
    _Type = Types.Remote
    _BalanceID = 0 'In this case, a balance id of 0 means don't process as a transaction
    _RemoteEntityID = RemoteEntityID
  End Sub

  Public Sub New(ByVal CollectCommissaryBalance As libLockdown.CollectCommissaryWS.CollectBalance, ByVal Entity As FinancialEntity)
    ' The GUID comparison reads Entity.GUIDRef first, so a Nothing entity stops here with a
    ' NullReferenceException rather than the "cannot be null" message; on a mismatch no field is
    ' assigned.
    If Not Entity.GUIDRef = CollectCommissaryBalance.ResidentGuid Then Throw New Exception("Entity and RemoteBalance must have matching guids")

    _Balance = CollectCommissaryBalance.Balance
    _Entity = Entity
    _Type = Types.Remote
    _BalanceID = CollectCommissaryBalance.PaymentTransactionID
    _RemoteEntityID = CollectCommissaryBalance.FundingEntityID
  End Sub

  Public Sub New(ByVal Entity As FinancialEntity, ByVal SELROLORBalanceType As Integer)
    If Entity Is Nothing Then Throw New Exception("Entity cannot be null")

    Dim SD As New BratevioBiDirectionalIO
    ' The balance is read only when AccountInquiry returns True. On False the constructor
    ' throws, so no SELROLORProperty instance exists without a successful inquiry.
    If SD.AccountInquiry(Entity.ResidentIDString, SELROLORBalanceType) Then
      ' If the total is fractional, CInt rounds it to the nearest whole number with halves going
      ' to the even value, so 12.5 becomes 12 and 13.5 becomes 14.
      _Balance = CInt(Entity.GetTotalResidentBalance(ResidentBalanceType.ResidentBalanceTypeEnum.Main))
    Else
      _Balance = 0
      Throw New Exception("Failed Account Inquiry")
    End If

    _Entity = Entity
    _Type = Types.SELROLORProperty
    _BalanceID = 0
    _RemoteEntityID = 0
  End Sub

  ReadOnly Property Balance() As Integer
    Get
      Return _Balance
    End Get
  End Property

  ReadOnly Property PaymentTransactionID() As Integer
    Get
      Return 0
    End Get
  End Property

  ReadOnly Property EntityID() As Long
    Get
      Return _Entity.EntityID
    End Get
  End Property

  ReadOnly Property Type() As Types
    Get
      Return _Type
    End Get
  End Property

  ReadOnly Property RemoteEntityID() As Integer
    Get
      Return _RemoteEntityID
    End Get
  End Property
End Class

Public Class CommissarySourceHash
  Inherits System.Collections.Hashtable

  ''' <summary>
  ''' An absent key yields Nothing rather than an exception, because the Hashtable indexer returns
  ''' Nothing for missing keys.
  ''' </summary>
  Default Public Property Item(ByVal EntityID As Integer) As CommissaryBalanceSource()
    Get
      Return CType(MyBase.Item(EntityID), CommissaryBalanceSource())
    End Get
    Set(ByVal Value As CommissaryBalanceSource())
      MyBase.Item(EntityID) = Value
    End Set
  End Property

  ''' <summary>
  ''' Hashtable.Add throws ArgumentException when the entity ID is already present; use the indexer
  ''' setter to replace an existing array.
  ''' </summary>
  Public Overloads Sub Add(ByVal EntityID As Integer, ByVal Item As CommissaryBalanceSource())
    MyBase.Add(EntityID, Item)
  End Sub

  Public Overloads Function Contains(ByVal EntityID As Integer) As Boolean
    Return MyBase.Contains(EntityID)
  End Function

  ''' <summary>
  ''' Gives the same result as Contains; both test key presence only.
  ''' </summary>
  Public Function ContainsEntityID(ByVal EntityID As Integer) As Boolean
    Return MyBase.ContainsKey(EntityID)
  End Function

  Public Function ContainsValue(ByVal Value As CommissaryBalanceSource()) As Boolean
    ' Arrays compare by reference, so an array with equal contents but a different instance is not
    ' found.
    Return MyBase.ContainsValue(Value)
  End Function

  Public Function GetHash(ByVal EntityID As Integer) As Integer
    ' For an Integer key this is the ID itself, since Int32.GetHashCode returns its own value.
    Return MyBase.GetHash(EntityID)
  End Function


  Public Overloads Sub Remove(ByVal EntityID As Integer)
    MyBase.Remove(EntityID)
  End Sub
End Class

Public Class FileInfoCreatedDateComparer
  Implements IComparer

  Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
    ' Tests the exact runtime type; a Nothing argument fails on x.GetType before any comparison is
    ' made.
    If x.GetType IsNot GetType(System.IO.FileInfo) Then Throw New System.Exception("FileInfoCreatedDateComparer must be used with type FileInfo.  Attempted " & x.GetType.ToString)
    If y.GetType IsNot GetType(System.IO.FileInfo) Then Throw New System.Exception("FileInfoCreatedDateComparer must be used with type FileInfo.  Attempted " & y.GetType.ToString)

    Dim X_File As System.IO.FileInfo
    Dim Y_File As System.IO.FileInfo
    X_File = x
    Y_File = y

    ' Earlier files sort first: a file created at 09:00 compared with one created at 10:00 yields
    ' a negative result.
    Return X_File.CreationTime.CompareTo(Y_File.CreationTime)
  End Function
End Class

Public Class FileInfoNameComparer
  Implements IComparer

  Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
    If x.GetType IsNot GetType(System.IO.FileInfo) Then Throw New System.Exception("FileInfoCreatedDateComparer must be used with type FileInfo.  Attempted " & x.GetType.ToString)
    If y.GetType IsNot GetType(System.IO.FileInfo) Then Throw New System.Exception("FileInfoCreatedDateComparer must be used with type FileInfo.  Attempted " & y.GetType.ToString)

    Dim X_File As System.IO.FileInfo
    Dim Y_File As System.IO.FileInfo
    X_File = x
    Y_File = y

    ' String.CompareTo uses culture-sensitive ordering, so the result can differ from ordinal
    ' order for names that mix case or contain accented letters.
    Return X_File.Name.CompareTo(Y_File.Name)
  End Function
End Class
