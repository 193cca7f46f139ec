' Wraps one InterfaceMappings row, which links Mapping1ID and Mapping2ID under an InterfaceType
' and an ExportID. Like the other table wrappers, a constructor either builds a new dataset with
' one defaulted row, adds a defaulted row to a dataset the caller passes in, or adopts an existing
' row. Each one runs between NewPrep and NewPost and points _Baserow at the same row. Saves go
' through DBSaveHandler with the InterfaceMappings data adapter.
Option Strict On
Option Explicit On


Public Class InterfaceMapping
    Inherits TableBase

    Protected _row As clDatabase.dsInterfaceMappings.InterfaceMappingsRow

    ''' <summary>
    ''' InterfaceType is stored as a plain Integer, so callers convert these values; 0 (Unspecified)
    ''' is the default NewData writes.
    ''' </summary>
    Enum InterfaceTypes
        Unspecified = 0
        Syvonia = 1
        GenericBillingExternalTransaction = 2
        VendingMachineHold = 3
        TALSALIARestService = 4
        EdovoCommissaryDebitTime = 5
    End Enum
#Region " Public New Stuff "

    Public Sub New() 'this is used to create a new row
        NewPrep()
        Dim ds As New clDatabase.dsInterfaceMappings
        NewData(ds)
        NewPost()
    End Sub

    ''' <summary>
    ''' Applies no defaults; the wrapper shares the caller's row.
    ''' </summary>
    Public Sub New(ByRef row As clDatabase.dsInterfaceMappings.InterfaceMappingsRow) 'this is used to make objects out of datarows
        NewPrep()
        _row = row
        _Baserow = _row
        NewPost()
    End Sub

    Public Sub New(ByRef ds As clDatabase.dsInterfaceMappings) 'this is used to create a new row
        NewPrep()
        NewData(ds)
        NewPost()
    End Sub

#End Region

#Region " Public Enums "


#End Region

#Region " Public Data Access Members "

    ''' <summary>
    ''' Private, so a new row can only come from a constructor. Only InterfaceType and ExportID get
    ''' defaults here; both ID columns stay as NewRow leaves them.
    ''' </summary>
    Private Sub NewData(ByRef ds As clDatabase.dsInterfaceMappings)
        _row = ds.InterfaceMappings.NewInterfaceMappingsRow
        _Baserow = _row
        '****** MUST set the same defaults here as in the database tables
        _row.InterfaceType = 0
        _row.ExportID = String.Empty

        ds.InterfaceMappings.AddInterfaceMappingsRow(_row)

    End Sub

    Public Property InterfaceMappingID() As Integer
        Get
            Return _row.InterfaceMappingID
        End Get
        Set(ByVal Value As Integer)
            _row.InterfaceMappingID = Value
        End Set
    End Property


    Public Property InterfaceType() As Integer
        Get
            Return _row.InterfaceType
        End Get
        Set(ByVal Value As Integer)
            _row.InterfaceType = Value
        End Set
    End Property

    Public Property Mapping1ID() As Integer
        Get
            Return _row.Mapping1ID
        End Get
        Set(ByVal Value As Integer)
            _row.Mapping1ID = Value
        End Set
    End Property

    Public Property Mapping2ID() As Integer
        Get
            Return _row.Mapping2ID
        End Get
        Set(ByVal Value As Integer)
            _row.Mapping2ID = Value
        End Set
    End Property


    Public Property ExportID() As String
        Get
            Return _row.ExportID
        End Get
        Set(ByVal Value As String)
            ' Passes the row and column name together with the value, so the helper can work from
            ' that column's definition before the value is stored.
            _row.ExportID = modMisc.TruncateStringForDB(_row, "ExportID", Value)
        End Set
    End Property

#End Region

#Region " Validate and Save "

    Protected Overrides Sub Validate()
    End Sub


    ''' <summary>
    ''' Passes this table's adapter so the shared handler writes to InterfaceMappings.
    ''' </summary>
    Protected Overrides Sub DBSave(ByRef rows() As System.Data.DataRow)
        DBSaveHandler(Globals.GlobalSettings.Database.TableAdapters.InterfaceMappings.DataAdapter, rows)
    End Sub
#End Region

End Class
