''' <summary>
''' Gives a read-only view of one row of the typed dsPRITANIXTransactions dataset, built on
''' TableBase. Every constructor runs NewPrep, binds both _row and the base's _Baserow to a single
''' row, then runs NewPost. The parameterless and dataset constructors go through NewData, which
''' creates a fresh row and adds it to the PRITANIXTransactions table of the given or a new dataset.
''' The row constructor wraps an existing row without adding it anywhere. Each property reads
''' straight from _row. Validate does nothing, and DBSave always throws.
''' </summary>
Public Class PRITANIXTransaction
    Inherits TableBase

    Protected _row As clDatabase.dsPRITANIXTransactions.PRITANIXTransactionsRow

    Public Sub New()
        MyBase.New
        NewPrep()
        Dim _ds As New clDatabase.dsPRITANIXTransactions

        NewData(_ds)
        NewPost()
    End Sub

    Public Sub New(ByRef row As clDatabase.dsPRITANIXTransactions.PRITANIXTransactionsRow)
        MyBase.New
        NewPrep()
        _row = row
        _Baserow = _row
        NewPost()
    End Sub

    Public Sub New(ByRef ds As clDatabase.dsPRITANIXTransactions)
        MyBase.New
        NewPrep()
        NewData(ds)
        NewPost()
    End Sub

    Public Sub NewData(ByRef ds As clDatabase.dsPRITANIXTransactions)
        _row = ds.PRITANIXTransactions.NewPRITANIXTransactionsRow
        _Baserow = _row
        ds.PRITANIXTransactions.AddPRITANIXTransactionsRow(_row)
    End Sub

    Public ReadOnly Property TransactionID As Integer
        Get
            Return _row.TransactionID
        End Get
    End Property

    Public ReadOnly Property CreditAccount As String
        Get
            Return _row.CreditAccount
        End Get
    End Property

    Public ReadOnly Property DebitAccount As String
        Get
            Return _row.DebitAccount
        End Get
    End Property

    Public ReadOnly Property WriteAmount As Integer
        Get
            Return _row.WriteAmount
        End Get
    End Property

    Public ReadOnly Property PrimaryEntityID As Integer
        Get
            Return _row.PrimaryEntityID
        End Get
    End Property

    Public ReadOnly Property SecEntityID As Integer
        Get
            Return _row.SecEntityID
        End Get
    End Property

    Public ReadOnly Property CashDrawerID As Integer
        Get
            Return _row.CashDrawerID
        End Get
    End Property

    Public ReadOnly Property DatePosted As Date
        Get
            Return _row.DatePosted
        End Get
    End Property

    Public ReadOnly Property Type As Transaction.TransactionType
        Get
            Return _row.TransactionType
        End Get
    End Property

    Protected Overrides Sub Validate()
    End Sub

    Protected Overrides Sub DBSave(ByRef rows() As DataRow)
        Throw New Exception("DBSave not valid on this view")
    End Sub
End Class
