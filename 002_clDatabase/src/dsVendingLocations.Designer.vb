Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet of the VendingLocations table, in the plain form of a DataSet designer file (the
'''columns follow the table's adapter and SQL). The shared parts are in TypedDataSets.vb.
'''</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class dsVendingLocations
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New
        Me.DataSetName = "dsVendingLocations"
        Me.Tables.Add(New VendingLocationsDataTable())
    End Sub

    Public ReadOnly Property VendingLocations() As VendingLocationsDataTable
        Get
            Return CType(Me.Tables("VendingLocations"), VendingLocationsDataTable)
        End Get
    End Property

    Partial Public Class VendingLocationsDataTable
        Inherits TypedDataTable(Of VendingLocationsRow)

        Public Sub New()
            MyBase.New("VendingLocations")
            Me.AddColumn("VendingLocationID", GetType(Integer), AllowNull:=False, Identity:=True)
            Me.AddColumn("LocationName", GetType(String), AllowNull:=False, MaxLength:=50)
            Me.AddColumn("IsActive", GetType(Boolean), AllowNull:=False)
            Me.AddColumn("LastEditedBy", GetType(Integer), AllowNull:=False)
            Me.AddColumn("LastEditDate", GetType(Date), AllowNull:=False)
            Me.AddColumn("GUIDReference", GetType(String), AllowNull:=False, MaxLength:=50, DefaultValue:="")
            Me.AddColumn("IsOnsite", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.Columns("VendingLocationID")}
        End Sub

        Public Function NewVendingLocationsRow() As VendingLocationsRow
            Return CType(Me.NewRow, VendingLocationsRow)
        End Function

        Public Sub AddVendingLocationsRow(ByVal row As VendingLocationsRow)
            Me.Rows.Add(row)
        End Sub

        Public Function FindByVendingLocationID(ByVal VendingLocationID As Integer) As VendingLocationsRow
            Return CType(Me.Rows.Find(New Object() {VendingLocationID}), VendingLocationsRow)
        End Function
    End Class

    Partial Public Class VendingLocationsRow
        Inherits TypedDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property VendingLocationID() As Integer
            Get
                Return CType(Me.GetValue("VendingLocationID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("VendingLocationID") = value
            End Set
        End Property

        Public Property LocationName() As String
            Get
                Return CType(Me.GetValue("LocationName"), String)
            End Get
            Set(ByVal value As String)
                Me("LocationName") = value
            End Set
        End Property

        Public Property IsActive() As Boolean
            Get
                Return CType(Me.GetValue("IsActive"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IsActive") = value
            End Set
        End Property

        Public Property LastEditedBy() As Integer
            Get
                Return CType(Me.GetValue("LastEditedBy"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("LastEditedBy") = value
            End Set
        End Property

        Public Property LastEditDate() As Date
            Get
                Return CType(Me.GetValue("LastEditDate"), Date)
            End Get
            Set(ByVal value As Date)
                Me("LastEditDate") = value
            End Set
        End Property

        Public Property GUIDReference() As String
            Get
                Return CType(Me.GetValue("GUIDReference"), String)
            End Get
            Set(ByVal value As String)
                Me("GUIDReference") = value
            End Set
        End Property

        Public Property IsOnsite() As Boolean
            Get
                Return CType(Me.GetValue("IsOnsite"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IsOnsite") = value
            End Set
        End Property
    End Class
End Class
