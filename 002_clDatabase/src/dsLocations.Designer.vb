Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet of the Locations table, in the plain form of a DataSet designer file (the
'''columns follow the table's adapter and SQL). The shared parts are in TypedDataSets.vb.
'''</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class dsLocations
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New
        Me.DataSetName = "dsLocations"
        Me.Tables.Add(New LocationsDataTable())
    End Sub

    Public ReadOnly Property Locations() As LocationsDataTable
        Get
            Return CType(Me.Tables("Locations"), LocationsDataTable)
        End Get
    End Property

    Partial Public Class LocationsDataTable
        Inherits TypedDataTable(Of LocationsRow)

        Public Sub New()
            MyBase.New("Locations")
            Me.AddColumn("LocationID", GetType(Integer), AllowNull:=False, Identity:=True)
            Me.AddColumn("Name", GetType(String), AllowNull:=False, MaxLength:=100, DefaultValue:="")
            Me.AddColumn("Type", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.Columns("LocationID")}
        End Sub

        Public Function NewLocationsRow() As LocationsRow
            Return CType(Me.NewRow, LocationsRow)
        End Function

        Public Sub AddLocationsRow(ByVal row As LocationsRow)
            Me.Rows.Add(row)
        End Sub

        Public Function FindByLocationID(ByVal LocationID As Integer) As LocationsRow
            Return CType(Me.Rows.Find(New Object() {LocationID}), LocationsRow)
        End Function
    End Class

    Partial Public Class LocationsRow
        Inherits TypedDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property LocationID() As Integer
            Get
                Return CType(Me.GetValue("LocationID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("LocationID") = value
            End Set
        End Property

        Public Property Name() As String
            Get
                Return CType(Me.GetValue("Name"), String)
            End Get
            Set(ByVal value As String)
                Me("Name") = value
            End Set
        End Property

        Public Property Type() As Integer
            Get
                Return CType(Me.GetValue("Type"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Type") = value
            End Set
        End Property
    End Class
End Class
