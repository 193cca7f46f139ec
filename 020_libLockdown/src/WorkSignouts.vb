''' <summary>
''' Business object over one WorkSignouts data row, built on TableBase. Constructors either adopt an
''' existing row or create one in a typed dataset with zero ids and both dates set to now. The
''' properties read and write that row directly, rejecting negative values. Validate applies the
''' stricter rules: ids at least 1, DateIn not before DateOut, and no changes to a stored record
''' whose original and current bill transaction are both set. DBSave hands rows to the shared
''' WorkSignouts adapter.
''' </summary>
Public Class WorkSignouts
    Inherits TableBase

    ''' <summary>
    ''' Also assigned to the base class's _Baserow, so TableBase and these properties work on the
    ''' same record.
    ''' </summary>
    Protected _row As clDatabase.dsWorkSignouts.WorkSignoutsRow

#Region "Constructors"
    Public Sub New()
        NewPrep()
        Dim ds As New clDatabase.dsWorkSignouts
        NewData(ds)
        NewPost()
    End Sub

    ''' <summary>
    ''' Wraps an existing row without adding anything to a dataset.
    ''' </summary>
    Public Sub New(ByRef row As clDatabase.dsWorkSignouts.WorkSignoutsRow)
        NewPrep()
        _row = row
        _Baserow = _row
        NewPost()
    End Sub

    Public Sub New(ByRef ds As clDatabase.dsWorkSignouts)
        NewPrep()
        NewData(ds)
        NewPost()
    End Sub
#End Region

#Region " Default Values "
    ''' <summary>
    ''' Creates the row, fills defaults and adds it to the table. The zero ids pass the property
    ''' setters but fail Validate until real values are set.
    ''' </summary>
    Public Sub NewData(ByRef ds As clDatabase.dsWorkSignouts)
        _row = ds.WorkSignouts.NewWorkSignoutsRow
        _Baserow = _row
        _row.UserID = 0
        _row.DateIn = DateNow()
        _row.DateOut = DateNow()
        _row.Hours = 0D
        _row.EmployerEntityID = 0
        _row.EntityID = 0
        _row.BillTransactionID = 0
        ds.WorkSignouts.AddWorkSignoutsRow(_row)
    End Sub
#End Region

#Region " Properties "

    Public ReadOnly Property WorkSignoutID As Integer
        Get
            Return _row.WorkSignoutID
        End Get
    End Property

    Public Property DateOut As Date
        Get
            Return _row.DateOut
        End Get
        Set(ByVal Value As Date)
            _row.DateOut = Value
        End Set
    End Property
    Public Property DateIn As Date
        Get
            Return _row.DateIn
        End Get
        Set(ByVal Value As Date)
            _row.DateIn = Value
        End Set
    End Property
    Public Property Hours As Decimal
        Get
            Return _row.Hours
        End Get
        Set(ByVal Value As Decimal)
            If Value >= 0D Then
                _row.Hours = Value
            Else
                Throw New ArgumentException("Hours cannot be negative.")
            End If
        End Set
    End Property
    Public Property UserID As Integer
        Get
            Return _row.UserID
        End Get
        Set(ByVal Value As Integer)
            ' Zero is allowed here; Validate is what requires ids to be at least 1.
            If Value >= 0 Then
                _row.UserID = Value
            Else
                Throw New ArgumentException("UserID cannot be negative.")
            End If
        End Set
    End Property

    Public Property EntityID As Integer
        Get
            Return _row.EntityID
        End Get
        Set(ByVal Value As Integer)
            If Value >= 0 Then
                _row.EntityID = Value
            Else
                Throw New ArgumentException("EntityID cannot be negative.")
            End If
        End Set
    End Property

    Public Property EmployerEntityID As Integer
        Get
            Return _row.EmployerEntityID
        End Get
        Set(ByVal Value As Integer)
            If Value >= 0 Then
                _row.EmployerEntityID = Value
            Else
                Throw New ArgumentException("EmployerEntityID cannot be negative.")
            End If
        End Set
    End Property

    Public Property BillTransactionID As Integer
        Get
            Return _row.BillTransactionID
        End Get
        Set(ByVal Value As Integer)
            If Value >= 0 Then
                _row.BillTransactionID = Value
            Else
                Throw New ArgumentException("BillTransactionID cannot be negative.")
            End If
        End Set
    End Property
 
#End Region

#Region " Methods "
    Protected Overrides Sub Validate()
        ' Compares the row's original stored value with its current one. A record saved with a
        ' bill transaction can still be saved if BillTransactionID is set back to 0; any other
        ' save throws.
        If Not IsNew AndAlso _Baserow("BillTransactionID", DataRowVersion.Original) <> 0 AndAlso _row.BillTransactionID <> 0 Then
            Throw New Exception("This work signout has been paid and cannot be changed.")
        End If
        If _row.EntityID < 1 Then
            Throw New ArgumentException("EntityID must be specified.")
        End If
        If _row.EmployerEntityID < 1 Then
            Throw New ArgumentException("EmployerEntityID must be specified.")
        End If
        If _row.UserID < 1 Then
            Throw New ArgumentException("UserID must be specified.")
        End If

        ' Equal dates pass. For example, DateOut 9:00 with DateIn 17:00 passes, while DateIn 8:00
        ' throws.
        If _row.DateIn < _row.DateOut Then
            Throw New ArgumentException("Date In cannot be before Date Out")
        End If
    End Sub

    Protected Overrides Sub DBSave(ByRef rows() As DataRow)
        DBSaveHandler(Globals.GlobalSettings.Database.TableAdapters.WorkSignouts.DataAdapter, rows)
    End Sub

    Public Function Payment(FeeHash As Hashtable, Entity As FinancialEntity, Total As Long, Comment As String, AddType As Int32, ChargeFee As Boolean, PayOffBillIDs() As Integer) As Long
        Dim ChangeLeft As Long = 0
        Dim ChangeTransactionID As Long = 0
        Dim FeeAmount As Long = 0
        Return ChangeLeft
    End Function

#End Region
End Class
