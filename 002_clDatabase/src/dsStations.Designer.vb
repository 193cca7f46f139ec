Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet of the Stations table, in the plain form of a DataSet designer file (the
'''columns follow the table's adapter and SQL). The shared parts are in TypedDataSets.vb.
'''</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class dsStations
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New
        Me.DataSetName = "dsStations"
        Me.Tables.Add(New StationsDataTable())
    End Sub

    Public ReadOnly Property Stations() As StationsDataTable
        Get
            Return CType(Me.Tables("Stations"), StationsDataTable)
        End Get
    End Property

    Partial Public Class StationsDataTable
        Inherits TypedDataTable(Of StationsRow)

        Public Sub New()
            MyBase.New("Stations")
            Me.AddColumn("StationID", GetType(Integer), AllowNull:=False, Identity:=True)
            Me.AddColumn("ComputerName", GetType(String), MaxLength:=50)
            Me.AddColumn("Version", GetType(String), AllowNull:=False, MaxLength:=20, DefaultValue:="0.0.0.0")
            Me.AddColumn("LastError", GetType(String), AllowNull:=False, MaxLength:=Integer.MaxValue, DefaultValue:="")
            Me.AddColumn("MachineIsServer", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.Columns("StationID")}
        End Sub

        Public Function NewStationsRow() As StationsRow
            Return CType(Me.NewRow, StationsRow)
        End Function

        Public Sub AddStationsRow(ByVal row As StationsRow)
            Me.Rows.Add(row)
        End Sub

        Public Function FindByStationID(ByVal StationID As Integer) As StationsRow
            Return CType(Me.Rows.Find(New Object() {StationID}), StationsRow)
        End Function
    End Class

    Partial Public Class StationsRow
        Inherits TypedDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property StationID() As Integer
            Get
                Return CType(Me.GetValue("StationID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("StationID") = value
            End Set
        End Property

        Public Property ComputerName() As String
            Get
                Return CType(Me.GetValue("ComputerName"), String)
            End Get
            Set(ByVal value As String)
                Me("ComputerName") = value
            End Set
        End Property

        Public Property Version() As String
            Get
                Return CType(Me.GetValue("Version"), String)
            End Get
            Set(ByVal value As String)
                Me("Version") = value
            End Set
        End Property

        Public Property LastError() As String
            Get
                Return CType(Me.GetValue("LastError"), String)
            End Get
            Set(ByVal value As String)
                Me("LastError") = value
            End Set
        End Property

        Public Property MachineIsServer() As Boolean
            Get
                Return CType(Me.GetValue("MachineIsServer"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("MachineIsServer") = value
            End Set
        End Property
    End Class
End Class
