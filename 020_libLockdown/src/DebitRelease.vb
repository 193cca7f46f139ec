' Wraps one row of the DebitReleases typed DataSet as a TableBase record describing a debit card
' release. Every constructor runs NewPrep, binds a row to both _row and the base class's _Baserow,
' and then runs NewPost; this order lets the base class work on the same row this class edits.
' Properties read and write that row directly. String values pass through TruncateStringForDB with
' their column name, and the card number is encrypted before it is stored. DBSave hands the
' changed rows to the shared DebitReleases table adapter.
Imports clDatabase

Public Class DebitRelease
    Inherits TableBase

    ''' <summary>
    ''' The typed row behind every property; it is also exposed to the base class as _Baserow.
    ''' </summary>
    Protected _row As dsDebitReleases.DebitReleasesRow

    Public Sub New()
        NewPrep()

        Dim ds As New dsDebitReleases
        NewData(ds)

        NewPost()
    End Sub

    ''' <summary>
    ''' Wraps an existing row, such as one that has already been loaded, without adding it to any
    ''' table.
    ''' </summary>
    Public Sub New(ByRef row As dsDebitReleases.DebitReleasesRow)
        NewPrep()
        _row = row
        _Baserow = _row
        NewPost()
    End Sub

    Public Sub New(ByRef ds As dsDebitReleases)
        NewPrep()
        NewData(ds)
        NewPost()
    End Sub

    ''' <summary>
    ''' Creates a new row, fills its non-null columns with neutral defaults (zero IDs, empty
    ''' strings, not loaded, Release type), and adds it to the dataset's DebitReleases table.
    ''' </summary>
    Public Sub NewData(ByRef ds As dsDebitReleases)
        _row = ds.DebitReleases.NewDebitReleasesRow
        _Baserow = _row

        _row.EntityID = 0
        _row.TransactionID = 0
        _row.CardNumber = ""
        _row.IsLoaded = False
        _row.ACHTransID = 0
        _row.ErrorMessage = ""
        _row.VoidACHTransID = 0
        _row.CardHash = ""
        _row.LoadTransactionGUID = ""
        _row.ReleaseToContactID = 0
        _row.ReleaseType = ReleaseTypes.Release

        ds.DebitReleases.AddDebitReleasesRow(_row)
    End Sub

    Public ReadOnly Property DebitReleaseID As Long
        Get
            Return _row.DebitReleaseID
        End Get
    End Property

    Public Property EntityID As Long
        Get
            Return _row.EntityID
        End Get
        Set(value As Long)
            _row.EntityID = value
        End Set
    End Property

    Public Property TransactionID As Long
        Get
            Return _row.TransactionID
        End Get
        Set(value As Long)
            _row.TransactionID = value
        End Set
    End Property

    Public Property ACHTransactionID As Long
        Get
            Return _row.ACHTransID
        End Get
        Set(value As Long)
            _row.ACHTransID = value
        End Set
    End Property

    ''' <summary>
    ''' An empty stored value comes back as "" without a decrypt call; any other value is decrypted
    ''' with the fixed key used by the setter.
    ''' </summary>
    Public Property CardNumber As String
        Get
            If _row.CardNumber.Length > 0 Then
                Return Encryption.Decrypt(_row.CardNumber, "CARD_NUMBER_KEY_PLACEHOLDER")
            Else
                Return ""
            End If
        End Get
        Set(value As String)
            ' The trim is used only for the emptiness test, so a value of all whitespace is stored
            ' as "", while a non-empty value is encrypted untrimmed.
            If value.Trim.Length > 0 Then
                _row.CardNumber = TruncateStringForDB(_row, "CardNumber", Encryption.Encrypt(value, "CARD_NUMBER_KEY_PLACEHOLDER"), False)
            Else
                _row.CardNumber = TruncateStringForDB(_row, "CardNumber", "", False)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Stored in the LoadTransactionGUID column.
    ''' </summary>
    Public Property CardGUID As String
        Get
            Return _row.LoadTransactionGUID
        End Get
        Set(value As String)
            _row.LoadTransactionGUID = TruncateStringForDB(_row, "LoadTransactionGUID", value, False)
        End Set
    End Property

    Public Property CardHash As String
        Get
            Return _row.CardHash
        End Get
        Set(value As String)
            _row.CardHash = TruncateStringForDB(_row, "CardHash", value, False)
        End Set
    End Property

    Public Property IsLoaded As Boolean
        Get
            Return _row.IsLoaded
        End Get
        Set(value As Boolean)
            _row.IsLoaded = value
        End Set
    End Property

    Public Property ProxyName As String
        Get
            Return _row.ProxyName
        End Get
        Set(value As String)
            _row.ProxyName = TruncateStringForDB(_row, "ProxyName", value, False)
        End Set
    End Property

    Public Property ErrorMessage As String
        Get
            Return _row.ErrorMessage
        End Get
        Set(value As String)
            _row.ErrorMessage = TruncateStringForDB(_row, "ErrorMessage", value, False)
        End Set
    End Property

    Public Property VoidACHTransID As Long
        Get
            Return _row.VoidACHTransID
        End Get
        Set(value As Long)
            _row.VoidACHTransID = value
        End Set
    End Property

    Public Property ReleaseToContactID As Long
        Get
            Return _row.ReleaseToContactID
        End Get
        Set(value As Long)
            _row.ReleaseToContactID = value
        End Set
    End Property

    Public Property ReleaseType As ReleaseTypes
        Get
            Return _row.ReleaseType
        End Get
        Set(value As ReleaseTypes)
            _row.ReleaseType = value
        End Set
    End Property

    ''' <summary>
    ''' Stored as an integer in the row's ReleaseType column.
    ''' </summary>
    Public Enum ReleaseTypes As Integer
        Release = 0
        WorkReleaseTransfer = 1
    End Enum

    Protected Overrides Sub Validate()
    End Sub

    ''' <summary>
    ''' Writes the given rows through the globally shared DebitReleases table adapter.
    ''' </summary>
    Protected Overrides Sub DBSave(ByRef rows() As DataRow)
        Globals.GlobalSettings.Database.TableAdapters.DebitReleases.Update(rows)
    End Sub

    ''' <summary>
    ''' Uppercases the name, then turns digit 0 into letter O and digit 1 into letter I; for
    ''' example, "j0hn1" becomes "J0HN1" and then "JOHNI".
    ''' </summary>
    Public Shared Function ProxyNameParsed(ByVal Proxy As String) As String
        Return Proxy.ToUpper.Replace("0", "O").Replace("1", "I")
    End Function

End Class
