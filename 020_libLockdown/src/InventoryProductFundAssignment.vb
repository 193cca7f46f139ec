''' <summary>
''' Typed wrapper over one InventoryProductFundAssignments row. Every property reads or writes that
''' row directly, so changes show in its dataset at once.
''' </summary>
Public Class InventoryProductFundAssignment
    Inherits TableBase

#Region " Specific Class Code "

    ''' <summary>
    ''' This is always the same object as _Baserow. Each constructor sets both so that the base
    ''' class saves the row this class edits.
    ''' </summary>
    Protected _row As clDatabase.dsInventoryProductFundAssignments.InventoryProductFundAssignmentsRow

    '*** AutoIncrement Identity
    Public ReadOnly Property InventoryProductFundAssignmentID() As Integer
        Get
            Return _row.InventoryProductFundAssignmentID
        End Get
    End Property

    Public Property FundID() As Integer
        Get
            Return _row.FundID
        End Get
        Set(ByVal Value As Integer)
            _row.FundID = Value
        End Set
    End Property


    Public Property InventoryProductID() As Integer
        Get
            Return _row.InventoryProductID
        End Get
        Set(ByVal Value As Integer)
            _row.InventoryProductID = Value
        End Set
    End Property


    Public Property FacilityID() As Integer
        Get
            Return _row.FacilityID
        End Get
        Set(ByVal Value As Integer)
            _row.FacilityID = Value
        End Set
    End Property

#End Region

#Region " New Row Code "


    '*** Standard constructors for when the base dataset and table already exist
    '*** These typically get used to add individual objects to the database

    Public Sub New()
        ' NewPrep must run before the row is built and NewPost after it, in every constructor.
        MyBase.New()
        '*** Always add this code to a constructor!
        NewPrep()

        '*** Calls our own specific version of NewData
        Dim ds As New clDatabase.dsInventoryProductFundAssignments
        NewData(ds)

        '*** Always add this code to a constructor!
        NewPost()
    End Sub

    ''' <summary>
    ''' Wraps an existing row without copying it, and adds nothing to any table.
    ''' </summary>
    Public Sub New(ByRef row As clDatabase.dsInventoryProductFundAssignments.InventoryProductFundAssignmentsRow)
        MyBase.New()
        '*** Always add this code to a constructor!
        NewPrep()

        '*** Here we're already passing in a row
        _row = row
        '*** Set our base table's row to the same thing so we keep it in sync.
        _Baserow = _row
        '*** NewData not needed at all...

        '*** Always add this code to a constructor!
        NewPost()
    End Sub

    Public Sub New(ByRef ds As clDatabase.dsInventoryProductFundAssignments)
        MyBase.New()
        '*** Always add this code to a constructor!
        NewPrep()

        '*** Calls our own specific version of NewData
        NewData(ds)

        '*** Always add this code to a constructor!
        NewPost()
    End Sub

    ''' <summary>
    ''' Creates the row and adds it to ds straight away, so it starts in the Added state. The zero
    ''' defaults keep the typed getters from meeting DBNull before a caller sets real IDs.
    ''' </summary>
    Public Sub NewData(ByRef ds As clDatabase.dsInventoryProductFundAssignments)
        '*** No need to use tablename.newtablenameRow
        '*** Just use newrow since the ds already knows which table we're talking about
        _row = ds.InventoryProductFundAssignments.NewInventoryProductFundAssignmentsRow

        '*** Set our base table's row to the same thing so we keep it in sync.
        _Baserow = _row

        '*** Fill in default values here
        '*** ONLY put default values here!!! Other code goes in the constructors.
        ' No need to set AutoIndex identities
        _row.FacilityID = 0
        _row.FundID = 0
        _row.InventoryProductID = 0

        '*** AddNewRow the row to the dataset
        ds.InventoryProductFundAssignments.AddInventoryProductFundAssignmentsRow(_row)

    End Sub


#End Region

    ''' <summary>
    ''' Saves through the adapter held in the global settings.
    ''' </summary>
    Protected Overrides Sub DBSave(ByRef rows() As DataRow)
        DBSaveHandler(Globals.GlobalSettings.Database.TableAdapters.InventoryProductFundAssignments.DataAdapter, rows)
    End Sub


End Class
