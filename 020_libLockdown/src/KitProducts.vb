''' <summary>
''' Wraps one kit products row, which records that a part product belongs to a kit product in some
''' quantity. The row may be new in its own dataset, new in a supplied dataset, or an existing row
''' passed in. Validate checks the kit rules against the database through KitProductsList, and
''' DBSave writes through the kit products adapter.
''' </summary>
Public Class KitProducts : Inherits TableBase
    Protected _row As clDatabase.dsKitProducts.KitProductsRow


#Region "  Constructors and Initializers  "
    Public Sub New()
        NewPrep()
        Dim ds As New clDatabase.dsKitProducts
        NewData(ds)
        NewPost()
    End Sub

    Public Sub New(ByRef row As clDatabase.dsKitProducts.KitProductsRow)
        NewPrep()
        _row = row
        MyBase._Baserow = _row
        NewPost()
    End Sub

    Public Sub New(ByRef ds As clDatabase.dsKitProducts)
        NewPrep()
        NewData(ds)
        NewPost()
    End Sub

    ''' <summary>
    ''' Creates the row, zeroes its three editable fields and adds it to ds straight away. The zeros
    ''' pass the setters but fail Validate, so KitProductID, PartProductID and Qty must all be set
    ''' before a save.
    ''' </summary>
    Public Sub NewData(ByRef ds As clDatabase.dsKitProducts)
        _row = ds.KitProducts.NewKitProductsRow
        MyBase._Baserow = _row

        _row.KitProductID = 0
        _row.PartProductID = 0
        _row.Qty = 0


        ds.KitProducts.AddKitProductsRow(_row)
    End Sub
#End Region

#Region "  Properties  "
    ''' <summary>
    ''' This setter and the next two accept 0; only Validate insists on at least 1.
    ''' </summary>
    Public Property KitProductID() As Integer
        Get
            Return _row.KitProductID
        End Get
        Set(ByVal Value As Integer)
            If Value >= 0 Then
                _row.KitProductID = Value
            Else
                Throw New ArgumentException("KitProductID cannot be negative.")
            End If
        End Set
    End Property

    Public Property PartProductID() As Integer
        Get
            Return _row.PartProductID
        End Get
        Set(ByVal Value As Integer)
            If Value >= 0 Then
                _row.PartProductID = Value
            Else
                Throw New ArgumentException("PartProductID cannot be negative.")
            End If
        End Set
    End Property


    Public Property Qty() As Integer
        Get
            Return _row.Qty
        End Get
        Set(ByVal Value As Integer)
            If Value >= 0 Then
                _row.Qty = Value
            Else
                Throw New ArgumentException("Quantity cannot be negative.")
            End If
        End Set
    End Property

    Public ReadOnly Property KitProductLineID() As Integer
        Get
            Return _row.KitProductLineID
        End Get
    End Property

#End Region

#Region "  Data Validation  "
    Protected Overrides Sub Validate()
        If _row.KitProductID < 1 Then
            Throw New ArgumentException("KitProductID must be specified.")
        End If

        If _row.PartProductID < 1 Then
            Throw New ArgumentException("PartProductID must be specified.")
        End If

        If _row.Qty <= 0 Then
            Throw New ArgumentException("KitProduct Quantity cannot be less than 1.")
        End If

        ' A product that already has kit lines counts as a kit and may not be a part, and a
        ' product already used as a part may not become a kit. For example, if product 7 has lines
        ' of its own, a line with kit 5 and part 7 is rejected. Reusing klist for the second query
        ' works because DBFind clears it each time.
        Dim klist As New KitProductsList
        klist.DBFind(KitProductsList.DBFindEnum.ByKitID, _row.PartProductID)

        If klist.Count > 0 Then
            Throw New ArgumentException("A kit cannot be part of another kit.")
        End If

        klist.DBFind(KitProductsList.DBFindEnum.ByPartProductID, _row.KitProductID)

        If klist.Count > 0 Then
            Throw New ArgumentException("A Product that is part of a kit cannot be a kit")
        End If
    End Sub
#End Region

#Region "  Database Interaction Handlers  "

    Protected Overloads Overrides Sub DBSave(ByRef rows() As DataRow)
        DBSaveHandler(GlobalSettings.Database.TableAdapters.KitProducts.DataAdapter, rows)
    End Sub

#End Region

End Class
