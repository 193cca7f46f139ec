' Wraps one row of the phone time refund retries table: either a new row made by NewData in a
' fresh or supplied dataset, or an existing row handed in. Every constructor brackets its work
' with NewPrep and NewPost. The properties read and write the row directly, Validate requires both
' entity IDs to be at least 1, and DBSave hands the rows to the shared table adapter.
Imports clDatabase

Public Class PhoneTimeRefundRetries
    Inherits TableBase

#Region "Fields"
    Protected _row As dsPhoneTimeRefundRetries.PhoneTimeRefundRetriesRow
#End Region

#Region "Enums"
    Public Enum PhoneTimeType
        GTLICMPinServicePhoneTime = 0
    End Enum
#End Region

#Region "New"
    Public Sub New()
        NewPrep()
        Dim ds As New dsPhoneTimeRefundRetries
        NewData(ds)
        NewPost()
    End Sub

    ''' <summary>
    ''' Wraps an existing row as it is: no defaults are applied and nothing is added to a table.
    ''' </summary>
    Public Sub New(ByRef row As dsPhoneTimeRefundRetries.PhoneTimeRefundRetriesRow)
        NewPrep()
        _row = row
        _Baserow = _row
        NewPost()
    End Sub

    ''' <summary>
    ''' Adds the new row to the caller's dataset, so several objects can share one dataset.
    ''' </summary>
    Public Sub New(ByRef ds As dsPhoneTimeRefundRetries)
        NewPrep()
        NewData(ds)
        NewPost()
    End Sub

    Public Sub NewData(ByRef ds As dsPhoneTimeRefundRetries)
        _row = ds.PhoneTimeRefundRetries.NewPhoneTimeRefundRetriesRow
        _Baserow = _row

        ' PhoneTimeRefundRetriesID keeps the table's negative auto-increment value.
        ' Both entity IDs start at 0, which Validate rejects, so callers must set them before
        ' saving.
        _row.PrimaryEntityID = 0
        _row.SecondaryEntityID = 0
        _row.Amount = 0
        _row.IsComplete = False
        _row.Type = Nothing

        ' The row is added only after its defaults are set, so it enters the table with them.
        ds.PhoneTimeRefundRetries.AddPhoneTimeRefundRetriesRow(_row)
    End Sub
#End Region

#Region "Properties"
    Public ReadOnly Property PhoneTimeRefundRetriesID As Long
        Get
            Return _row.PhoneTimeRefundRetriesID
        End Get
    End Property
    Public Property PrimaryEntityID As Integer
        Get
            Return _row.PrimaryEntityID
        End Get
        Set(value As Integer)
            _row.PrimaryEntityID = value
        End Set
    End Property
    Public Property SecondaryEntityID As Integer
        Get
            Return _row.SecondaryEntityID
        End Get
        Set(value As Integer)
            _row.SecondaryEntityID = value
        End Set
    End Property
    Public Property Amount As Integer
        Get
            Return _row.Amount
        End Get
        Set(value As Integer)
            _row.Amount = value
        End Set
    End Property
    Public Property IsComplete As Boolean
        Get
            Return _row.IsComplete
        End Get
        Set(value As Boolean)
            _row.IsComplete = value
        End Set
    End Property
    Public Property Type As Boolean
        Get
            Return _row.Type
        End Get
        Set(value As Boolean)
            _row.Type = value
        End Set
    End Property
#End Region

#Region "Methods"
    Protected Overrides Sub Validate()
        ' Any value below 1 fails, so NewData's defaults of 0 and any negative value are rejected.
        ' For example, PrimaryEntityID 5 with SecondaryEntityID 0 throws the SecondaryEntityID
        ' message. Amount is not checked.
        If _row.PrimaryEntityID < 1 Then
            Throw New ArgumentException("Phone Time Refund Retry missing PrimaryEntityID.")
        End If
        If _row.SecondaryEntityID < 1 Then
            Throw New ArgumentException("Phone Time Refund Retry missing SecondaryEntityID.")
        End If
    End Sub

    Protected Overrides Sub DBNewPrep()
    End Sub

    Protected Overrides Sub DBNewPost()
    End Sub

    Protected Overrides Sub DBSave(ByRef rows() As DataRow)
        ' Passes the rows to the global PhoneTimeRefundRetries table adapter through the base
        ' class handler.
        DBSaveHandler(Globals.GlobalSettings.Database.TableAdapters.PhoneTimeRefundRetries.DataAdapter, rows)
    End Sub
#End Region

End Class
