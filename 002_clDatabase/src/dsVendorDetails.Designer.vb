Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet of the VendorDetails table, in the plain form of a DataSet designer file (the
'''columns follow the table's adapter and SQL). The shared parts are in TypedDataSets.vb.
'''</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class dsVendorDetails
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New
        Me.DataSetName = "dsVendorDetails"
        Me.Tables.Add(New VendorDetailsDataTable())
    End Sub

    Public ReadOnly Property VendorDetails() As VendorDetailsDataTable
        Get
            Return CType(Me.Tables("VendorDetails"), VendorDetailsDataTable)
        End Get
    End Property

    Partial Public Class VendorDetailsDataTable
        Inherits TypedDataTable(Of VendorDetailsRow)

        Public Sub New()
            MyBase.New("VendorDetails")
            Me.AddColumn("DetailID", GetType(Integer), AllowNull:=False, Identity:=True)
            Me.AddColumn("EntityID", GetType(Integer), AllowNull:=False)
            Me.AddColumn("Code", GetType(String), AllowNull:=False, MaxLength:=30)
            Me.AddColumn("Type", GetType(Integer), AllowNull:=False)
            Me.AddColumn("SubAccount", GetType(String), AllowNull:=False, MaxLength:=30, DefaultValue:="")
            Me.AddColumn("BlanketAward", GetType(String), AllowNull:=False, MaxLength:=30, DefaultValue:="")
            Me.AddColumn("ExpiryDate", GetType(Date), AllowNull:=False)
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.Columns("DetailID")}
        End Sub

        Public Function NewVendorDetailsRow() As VendorDetailsRow
            Return CType(Me.NewRow, VendorDetailsRow)
        End Function

        Public Sub AddVendorDetailsRow(ByVal row As VendorDetailsRow)
            Me.Rows.Add(row)
        End Sub
    End Class

    Partial Public Class VendorDetailsRow
        Inherits TypedDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property DetailID() As Integer
            Get
                Return CType(Me.GetValue("DetailID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("DetailID") = value
            End Set
        End Property

        Public Property EntityID() As Integer
            Get
                Return CType(Me.GetValue("EntityID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("EntityID") = value
            End Set
        End Property

        Public Property Code() As String
            Get
                Return CType(Me.GetValue("Code"), String)
            End Get
            Set(ByVal value As String)
                Me("Code") = value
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

        Public Property SubAccount() As String
            Get
                Return CType(Me.GetValue("SubAccount"), String)
            End Get
            Set(ByVal value As String)
                Me("SubAccount") = value
            End Set
        End Property

        Public Property BlanketAward() As String
            Get
                Return CType(Me.GetValue("BlanketAward"), String)
            End Get
            Set(ByVal value As String)
                Me("BlanketAward") = value
            End Set
        End Property

        Public Property ExpiryDate() As Date
            Get
                Return CType(Me.GetValue("ExpiryDate"), Date)
            End Get
            Set(ByVal value As Date)
                Me("ExpiryDate") = value
            End Set
        End Property
    End Class
End Class
