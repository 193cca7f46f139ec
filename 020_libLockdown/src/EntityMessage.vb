' Wraps one row of the EntityMessages typed table so callers read and write message fields through
' properties, each going straight to the row. The constructors either wrap an existing row as is
' or build a defaulted row in NewData and add it to a given or new dataset; unlike EntityHistory
' they do not call NewPrep or NewPost. Validate requires positive sender and recipient IDs, and
' DBSave passes the rows with the EntityMessages data adapter to DBSaveHandler.
Imports System.Data.SqlClient
Imports clDatabase

Public Class EntityMessage
    Inherits TableBase


    'field to row
    Protected _row As dsEntityMessages.EntityMessagesRow

    ''' <summary>
    ''' Stored in the ReviewStatus column as its integer value; Pending_Review is 0, the value
    ''' NewData sets.
    ''' </summary>
    Public Enum ReviewStatusType
        Pending_Review
        Approved_ByUser
        Approved_Auto
        Rejected_ByUser
        Rejected_Auto
    End Enum

    'constructor
    Public Sub New()
        ' The new row sits in its own private dataset.
        Dim ds As New dsEntityMessages
        NewData(ds)
    End Sub

    'New Constructor to create wrapped row
    Public Sub New(ByRef row As dsEntityMessages.EntityMessagesRow)
        'set row
        _row = row
        ' The row is wrapped without applying any NewData defaults.
        _Baserow = _row
    End Sub

    Public Sub New(ByRef ds As dsEntityMessages)
        NewData(ds)
    End Sub

    Private Sub NewData(ByRef ds As dsEntityMessages)
        _row = ds.EntityMessages.NewEntityMessagesRow
        _Baserow = _row
        ' A single Now value feeds both SendDate and ReceiveDate so they start exactly equal.
        Dim CurDate As Date = Now()

        _row.RecipientEntityID = 0
        _row.SenderEntityID = 0
        _row.SendDate = CurDate
        _row.ReceiveDate = CurDate
        ' ReadDate and ReviewDate start at a fixed early date rather than the creation time,
        ' alongside IsRead False and ReviewUserID 0.
        _row.ReadDate = CDate("1/1/1800")
        _row.ReviewDate = CDate("1/1/1800")
        _row.ReviewUserID = 0
        _row.EditorUserID = 0
        ' 0 is Pending_Review.
        _row.ReviewStatus = 0
        _row.Subject_Orig = ""
        _row.Subject_Edited = ""
        _row.Message_Orig = ""
        _row.Message_Edited = ""
        _row.IsRead = False

        _row.ReplyParentGUID = ""
        _row.IsExternalEmail = False
        _row.IsExportedToEmailServer = False
        ' Each new message gets a fresh GUID in the N format, 32 hex digits without hyphens;
        ' ReferenceGUID reads and writes it.
        _row.GUID = Guid.NewGuid.ToString("N")

        _row.BillTransactionID = 0


        ' The row is added to the table before any property is set, so it is already part of the
        ' dataset callers hold.
        ds.EntityMessages.AddEntityMessagesRow(_row)
    End Sub

    Public ReadOnly Property EntityMessageID As Integer
        Get
            Return _row.EntityMessageID
        End Get
    End Property

    Public Property RecipientEntityID As Integer
        Get
            Return _row.RecipientEntityID
        End Get
        Set(ByVal value As Integer)
            _row.RecipientEntityID = value
        End Set
    End Property

    Public Property SenderEntityID As Integer
        Get
            Return _row.SenderEntityID
        End Get
        Set(ByVal value As Integer)
            _row.SenderEntityID = value
        End Set
    End Property

    Public Property SendDate As Date
        Get
            Return _row.SendDate
        End Get
        Set(ByVal value As Date)
            _row.SendDate = value
        End Set
    End Property

    Public Property ReceiveDate As Date
        Get
            Return _row.ReceiveDate
        End Get
        Set(ByVal value As Date)
            _row.ReceiveDate = value
        End Set
    End Property

    Public Property ReadDate As Date
        Get
            Return _row.ReadDate
        End Get
        Set(ByVal value As Date)
            _row.ReadDate = value
        End Set
    End Property

    Public Property ReviewDate As Date
        Get
            Return _row.ReviewDate
        End Get
        Set(ByVal value As Date)
            _row.ReviewDate = value
        End Set
    End Property

    Public Property ReviewUserID As Integer
        Get
            Return _row.ReviewUserID
        End Get
        Set(ByVal value As Integer)
            _row.ReviewUserID = value
        End Set
    End Property

    Public Property EditorUserID As Integer
        Get
            Return _row.EditorUserID
        End Get
        Set(ByVal value As Integer)
            _row.EditorUserID = value
        End Set
    End Property

    Public Property ReviewStatus As ReviewStatusType
        Get
            ' The row holds an integer that is returned as the enum without a range check, so a
            ' stored value outside the enum comes back unchanged.
            Return _row.ReviewStatus
        End Get
        Set(ByVal value As ReviewStatusType)
            _row.ReviewStatus = value
        End Set
    End Property

    Public Property Subject_Orig As String
        Get
            Return _row.Subject_Orig
        End Get
        Set(ByVal value As String)
            ' The subject and GUID setters pass False as a fourth argument to TruncateStringForDB,
            ' which the message body and ReplyParentGUID setters leave out.
            _row.Subject_Orig = TruncateStringForDB(_row, "Subject_Orig", value, False)
        End Set
    End Property

    Public Property Subject_Edited As String
        Get
            Return _row.Subject_Edited
        End Get
        Set(ByVal value As String)
            _row.Subject_Edited = TruncateStringForDB(_row, "Subject_Edited", value, False)
        End Set
    End Property

    Public Property IsRead As Boolean
        Get
            Return _row.IsRead
        End Get
        Set(ByVal value As Boolean)
            _row.IsRead = value
        End Set
    End Property

    ''' <summary>
    ''' ReferenceGUID exposes the row's GUID column under a different name.
    ''' </summary>
    Public Property ReferenceGUID As String
        Get
            Return _row.GUID
        End Get
        Set(ByVal value As String)
            _row.GUID = TruncateStringForDB(_row, "GUID", value, False)
        End Set
    End Property

    Public Property BillTransactionID As Integer
        Get
            Return _row.BillTransactionID
        End Get
        Set(ByVal value As Integer)
            _row.BillTransactionID = value
        End Set
    End Property

    Public Property ReplyParentGUID As String
        Get
            Return _row.ReplyParentGUID
        End Get
        Set(ByVal value As String)
            _row.ReplyParentGUID = TruncateStringForDB(_row, "ReplyParentGUID", value)
        End Set
    End Property

    Public Property Message_Orig As String
        Get
            Return _row.Message_Orig
        End Get
        Set(ByVal value As String)
            _row.Message_Orig = TruncateStringForDB(_row, "Message_Orig", value)
        End Set
    End Property

    Public Property Message_Edited As String
        Get
            Return _row.Message_Edited
        End Get
        Set(ByVal value As String)
            _row.Message_Edited = TruncateStringForDB(_row, "Message_Edited", value)
        End Set
    End Property

    Protected Overrides Sub DBSave(ByRef rows() As DataRow)
        ' Unlike EntityHistory, which calls the table adapter's Update, saving goes through the
        ' base DBSaveHandler with the adapter's DataAdapter.
        DBSaveHandler(GlobalSettings.Database.TableAdapters.EntityMessages.DataAdapter, rows)
    End Sub

    Protected Overrides Sub Validate()
        ' A newly created message fails here until both IDs are set, since NewData leaves them at
        ' 0.
        If _row.SenderEntityID < 1 Then
            Throw New System.ArgumentException("SenderEntityID must be specified.")
        End If

        If _row.RecipientEntityID < 1 Then
            Throw New System.ArgumentException("RecipientEntityID must be specified.")
        End If
    End Sub

End Class
