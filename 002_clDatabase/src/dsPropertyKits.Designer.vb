Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet of the PropertyKits table, in the plain form of a DataSet designer file (the
'''columns follow the table's adapter and SQL). The shared parts are in TypedDataSets.vb.
'''</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class dsPropertyKits
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New
        Me.DataSetName = "dsPropertyKits"
        Me.Tables.Add(New PropertyKitsDataTable())
    End Sub

    Public ReadOnly Property PropertyKits() As PropertyKitsDataTable
        Get
            Return CType(Me.Tables("PropertyKits"), PropertyKitsDataTable)
        End Get
    End Property

    Partial Public Class PropertyKitsDataTable
        Inherits TypedDataTable(Of PropertyKitsRow)

        Public Sub New()
            MyBase.New("PropertyKits")
            Me.AddColumn("PropertyKitID", GetType(Integer), AllowNull:=False, Identity:=True)
            Me.AddColumn("KitName", GetType(String), AllowNull:=False, MaxLength:=100)
            Me.AddColumn("UserID", GetType(Integer), AllowNull:=False)
            Me.AddColumn("IsActive", GetType(Boolean), AllowNull:=False)
            Me.AddColumn("FacilityID", GetType(Integer), AllowNull:=False)
            Me.AddColumn("IsGlobal", GetType(Boolean), AllowNull:=False)
            Me.AddColumn("Comment", GetType(String), AllowNull:=False, MaxLength:=1000)
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.Columns("PropertyKitID")}
        End Sub

        Public Function NewPropertyKitsRow() As PropertyKitsRow
            Return CType(Me.NewRow, PropertyKitsRow)
        End Function

        Public Sub AddPropertyKitsRow(ByVal row As PropertyKitsRow)
            Me.Rows.Add(row)
        End Sub
    End Class

    Partial Public Class PropertyKitsRow
        Inherits TypedDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property PropertyKitID() As Integer
            Get
                Return CType(Me.GetValue("PropertyKitID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("PropertyKitID") = value
            End Set
        End Property

        Public Property KitName() As String
            Get
                Return CType(Me.GetValue("KitName"), String)
            End Get
            Set(ByVal value As String)
                Me("KitName") = value
            End Set
        End Property

        Public Property UserID() As Integer
            Get
                Return CType(Me.GetValue("UserID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("UserID") = value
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

        Public Property FacilityID() As Integer
            Get
                Return CType(Me.GetValue("FacilityID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("FacilityID") = value
            End Set
        End Property

        Public Property IsGlobal() As Boolean
            Get
                Return CType(Me.GetValue("IsGlobal"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IsGlobal") = value
            End Set
        End Property

        Public Property Comment() As String
            Get
                Return CType(Me.GetValue("Comment"), String)
            End Get
            Set(ByVal value As String)
                Me("Comment") = value
            End Set
        End Property
    End Class
End Class
