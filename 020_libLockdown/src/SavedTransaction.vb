' Wraps one SavedTransactions row and checks values as they are set. Each constructor runs
' NewPrep, then attaches a row, then runs NewPost. A new row comes from NewData, which fills
' defaults and adds the row to the given dataset's table. Validate and DBSave work on that row,
' and DBSave writes it through the SavedTransactions adapter.
Option Strict On
Option Explicit On

Imports clDatabase
Imports libLockdown.Globals.GlobalSettings

Public Class SavedTransaction
    Inherits TableBase
#Region "Constructors"
    Public Sub New()
        MyBase.New()
        NewPrep()

        ' This constructor uses a private dataset, so its row belongs to no list.
        Dim ds As clDatabase.dsSavedTransactions : ds = New clDatabase.dsSavedTransactions
        NewData(ds)

        NewPost()
    End Sub

    Public Sub New(ByRef row As clDatabase.dsSavedTransactions.SavedTransactionsRow)
        MyBase.New()
        NewPrep()

        ' An existing row is wrapped as it is, with no defaults applied, and is shared with the
        ' base through _Baserow.
        _row = row
        Me._Baserow = Me._row

        NewPost()
    End Sub

    Public Sub New(ByRef ds As clDatabase.dsSavedTransactions)
        MyBase.New()
        NewPrep()

        NewData(ds)

        NewPost()
    End Sub

    Public Sub NewData(ByRef ds As clDatabase.dsSavedTransactions)
        _row = ds.SavedTransactions.NewSavedTransactionsRow()
        Me._Baserow = Me._row

        ' Name "" and EntityID 0 fail Validate until they are set. Amount 0 passes Validate,
        ' although the setter refuses 0.
        _row.Name = ""
        _row.EntityID = 0
        _row.Comment = ""
        _row.UserID = CInt(GlobalSettings.CurrentUser.UserID)
        _row.Amount = 0

        ' The row joins the table at once, so a list built on the same dataset already holds it.
        ds.SavedTransactions.AddSavedTransactionsRow(_row)
    End Sub

#End Region
#Region "properties"
    Public ReadOnly Property SavedTransactionID As Long
        Get
            Return _row.SavedTransactionID
        End Get
    End Property

    Public Property EntityID As Long
        Get
            Return _row.EntityID
        End Get
        Set(value As Long)
            If value >= 0 Then
                ' CInt throws OverflowException for values above Integer.MaxValue. The setter
                ' accepts 0, but Validate does not.
                _row.EntityID = CInt(value)
            Else
                Throw New ArgumentException("EntityID cannot be negative.")
            End If
        End Set
    End Property

    Public Property Name As String
        Get
            Return _row.Name
        End Get
        Set(value As String)
            _row.Name = TruncateStringForDB(_row, "Name", value, False)
        End Set
    End Property

    Public Property Comment As String
        Get
            Return _row.Comment
        End Get
        Set(value As String)
            _row.Comment = TruncateStringForDB(_row, "Comment", value, False)
        End Set
    End Property

    ''' <summary>
    ''' There is no check here, and Validate refuses only negative values. SavedTransactionList's
    ''' ByUserID search treats 0 as shared and also matches this value against group IDs.
    ''' </summary>
    Public Property UserID As Integer
        Get
            Return _row.UserID
        End Get
        Set(value As Integer)
            _row.UserID = value
        End Set
    End Property

    Public Property Amount As Integer
        Get
            Return _row.Amount
        End Get
        Set(value As Integer)
            If value > 0 Then
                _row.Amount = value
            Else
                Throw New ArgumentException("Amount must be greater than zero.")
            End If
        End Set
    End Property

    Public ReadOnly Property DisplayAmount As String
        Get
            Return MoneyFormat(Amount)
        End Get
    End Property
#End Region
    Protected Overrides Sub Validate()
        If _row.Name.Length < 1 Then Throw New ArgumentException("Name must be specified.")
        If _row.EntityID < 1 Then Throw New ArgumentException("EntityID must be specified.")
        If _row.UserID < 0 Then Throw New ArgumentException("UserID cannot be negative.")
        If _row.Amount < 0 Then Throw New ArgumentException("Amount cannot be negative.")
    End Sub

    Protected Overrides Sub DBSave(ByRef rows() As DataRow)
        ' The rows to save go to DBSaveHandler along with the SavedTransactions adapter.
        DBSaveHandler(GlobalSettings.Database.TableAdapters.SavedTransactions.DataAdapter, rows)
    End Sub

    Protected _row As clDatabase.dsSavedTransactions.SavedTransactionsRow
End Class
