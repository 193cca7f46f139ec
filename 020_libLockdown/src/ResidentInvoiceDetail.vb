''' <summary>
''' Wraps one typed ResidentInvoiceDetails row and exposes its columns as properties. Each
''' constructor either wraps an existing row or calls NewData, which creates a row with default
''' values and adds it to a dataset. Validate refuses a row until both ResidentEntityID and
''' InvoiceID are 1 or more. DBSave passes the rows to DBSaveHandler together with the
''' ResidentInvoiceDetails data adapter.
''' </summary>
Public Class ResidentInvoiceDetail
    Inherits TableBase


#Region " Protected/Private variables "
    Protected _row As clDatabase.dsResidentInvoiceDetails.ResidentInvoiceDetailsRow
#End Region

#Region " Constructors "
    ''' <summary>
    ''' Each instance built this way gets its own new dataset, holding only this one row.
    ''' </summary>
    Public Sub New()
        Dim ds As New clDatabase.dsResidentInvoiceDetails
        NewData(ds)
    End Sub

    ''' <summary>
    ''' _row and _Baserow both point at the given row, so the base class and this class work on the
    ''' same data.
    ''' </summary>
    Public Sub New(ByRef row As clDatabase.dsResidentInvoiceDetails.ResidentInvoiceDetailsRow)
        _row = row
        _Baserow = row
    End Sub

    Public Sub New(ByRef ds As clDatabase.dsResidentInvoiceDetails)
        NewData(ds)
    End Sub

    Public Sub NewData(ByRef ds As clDatabase.dsResidentInvoiceDetails)
        _row = ds.ResidentInvoiceDetails.NewResidentInvoiceDetailsRow
        _Baserow = _row

        ' Both ID columns start at 0, so Validate rejects the row until real IDs are set.
        ' DateConfirmed starts at 1/1/1900.
        _row.GUIDRef = Guid.NewGuid
        _row.ResidentEntityID = 0
        _row.InvoiceID = 0
        _row.DateCreated = DateNow()
        _row.DateConfirmed = #1/1/1900#
        _row.SigningUserID = 0

        ' The row is added to the dataset's table right away, so it is already part of the dataset
        ' before any property is set.
        ds.ResidentInvoiceDetails.AddResidentInvoiceDetailsRow(_row)

    End Sub

#End Region

#Region " Public properties "


    'READONLY!
    Public ReadOnly Property ResidentInvoiceDetailID() As Integer
        Get
            ' Has no setter; the value comes from the row itself.
            Return _row.ResidentInvoiceDetailID
        End Get
    End Property

    Public Property GUIDRef() As Guid
        Get
            Return _row.GUIDRef
        End Get
        Set(ByVal Value As Guid)
            _row.GUIDRef = Value
        End Set
    End Property

    '=============================================================================================

    Public Property ResidentEntityID() As Integer
        Get
            Return _row.ResidentEntityID
        End Get
        Set(ByVal Value As Integer)
            _row.ResidentEntityID = Value
        End Set
    End Property

    '=============================================================================================

    Public Property InvoiceID() As Integer
        Get
            Return _row.InvoiceID
        End Get
        Set(ByVal Value As Integer)
            _row.InvoiceID = Value
        End Set
    End Property

    Public Property DateCreated() As DateTime
        Get
            Return _row.DateCreated
        End Get
        Set(ByVal Value As DateTime)
            _row.DateCreated = Value
        End Set
    End Property

    Public Property DateConfirmed() As DateTime
        Get
            Return _row.DateConfirmed
        End Get
        Set(ByVal Value As DateTime)
            _row.DateConfirmed = Value
        End Set
    End Property

    Public Property SigningUserID() As Integer
        Get
            Return _row.SigningUserID
        End Get
        Set(ByVal Value As Integer)
            _row.SigningUserID = Value
        End Set
    End Property

#End Region

#Region " Validation "

    Protected Overrides Sub Validate()
        ' Any value below 1, including the default 0 from NewData, fails this check.
        If _row.ResidentEntityID < 1 Then
            Throw New ArgumentException("You must specify a ResidentEntityID")
        End If

        If _row.InvoiceID < 1 Then
            Throw New ArgumentException("You must specify an InvoiceID")
        End If
    End Sub

#End Region

#Region " Database synchronization "
    Protected Overrides Sub DBSave(ByRef rows() As System.Data.DataRow)
        ' Pushes the given rows through the shared database's ResidentInvoiceDetails adapter.
        DBSaveHandler(GlobalSettings.Database.TableAdapters.ResidentInvoiceDetails.DataAdapter, rows)
    End Sub


#End Region

End Class
