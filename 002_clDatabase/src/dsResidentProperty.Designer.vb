Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet of the ResidentProperty table, in the plain form of a DataSet designer file (the
'''columns follow the table's adapter and SQL). The shared parts are in TypedDataSets.vb.
'''</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class dsResidentProperty
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New
        Me.DataSetName = "dsResidentProperty"
        Me.Tables.Add(New ResidentPropertyDataTable())
    End Sub

    Public ReadOnly Property ResidentProperty() As ResidentPropertyDataTable
        Get
            Return CType(Me.Tables("ResidentProperty"), ResidentPropertyDataTable)
        End Get
    End Property

    Partial Public Class ResidentPropertyDataTable
        Inherits TypedDataTable(Of ResidentPropertyRow)

        Public Sub New()
            MyBase.New("ResidentProperty")
            Me.AddColumn("ResidentPropertyID", GetType(Integer), AllowNull:=False, Identity:=True)
            Me.AddColumn("ItemDescription", GetType(String), AllowNull:=False, MaxLength:=100)
            Me.AddColumn("PropertyGroupID", GetType(Integer), AllowNull:=False)
            Me.AddColumn("IsActive", GetType(Boolean), AllowNull:=False)
            Me.AddColumn("EntityID", GetType(Integer), AllowNull:=False)
            Me.AddColumn("IsVoid", GetType(Boolean), AllowNull:=False)
            Me.AddColumn("Location1", GetType(String), MaxLength:=100)
            Me.AddColumn("Location2", GetType(String), MaxLength:=100)
            Me.AddColumn("Location3", GetType(String), MaxLength:=100)
            Me.AddColumn("UserIDReceived", GetType(Integer), AllowNull:=False)
            Me.AddColumn("Amount", GetType(Integer), AllowNull:=False)
            Me.AddColumn("Comment", GetType(String), AllowNull:=False, MaxLength:=2000)
            Me.AddColumn("DateReceived", GetType(Date), AllowNull:=False)
            Me.AddColumn("DateReleased", GetType(Date), AllowNull:=False)
            Me.AddColumn("ItemNumber", GetType(String), AllowNull:=False, MaxLength:=35, DefaultValue:="")
            Me.AddColumn("UserIDReleased", GetType(Integer), AllowNull:=False, DefaultValue:=-1)
            Me.AddColumn("BatchNumber", GetType(String), AllowNull:=False, MaxLength:=35, DefaultValue:="")
            Me.AddColumn("ReleasedTo", GetType(String), AllowNull:=False, MaxLength:=35, DefaultValue:="")
            Me.AddColumn("TransID", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("Condition", GetType(Integer), AllowNull:=False, DefaultValue:=3)
            Me.AddColumn("VendorEntityID", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("OriginalValue", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("DateRetired", GetType(Date), AllowNull:=False)
            Me.AddColumn("DateFacilityReceived", GetType(Date), AllowNull:=False)
            Me.AddColumn("UserIDFacilityReceived", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("UserIDRetired", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("IsRetired", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("IsPropertyDeleted", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("DatePosted", GetType(Date), AllowNull:=False)
            Me.AddColumn("GUIDReference", GetType(String), AllowNull:=False, MaxLength:=36)
            Me.AddColumn("InventoryEntityID", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("DateReturned", GetType(Date), AllowNull:=False)
            Me.AddColumn("IsReturned", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("UserIDReturned", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("GUIDFacilityReceiveBatch", GetType(String), AllowNull:=False, MaxLength:=36)
            Me.AddColumn("GUIDReceiveBatch", GetType(String), AllowNull:=False, MaxLength:=36)
            Me.AddColumn("GUIDReleaseBatch", GetType(String), AllowNull:=False, MaxLength:=36)
            Me.AddColumn("GUIDReturnBatch", GetType(String), AllowNull:=False, MaxLength:=36)
            Me.AddColumn("GUIDRetireBatch", GetType(String), AllowNull:=False, MaxLength:=36)
            Me.AddColumn("UserIDUpdate", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.Columns("ResidentPropertyID")}
        End Sub

        Public Function NewResidentPropertyRow() As ResidentPropertyRow
            Return CType(Me.NewRow, ResidentPropertyRow)
        End Function

        Public Sub AddResidentPropertyRow(ByVal row As ResidentPropertyRow)
            Me.Rows.Add(row)
        End Sub
    End Class

    Partial Public Class ResidentPropertyRow
        Inherits TypedDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property ResidentPropertyID() As Integer
            Get
                Return CType(Me.GetValue("ResidentPropertyID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("ResidentPropertyID") = value
            End Set
        End Property

        Public Property ItemDescription() As String
            Get
                Return CType(Me.GetValue("ItemDescription"), String)
            End Get
            Set(ByVal value As String)
                Me("ItemDescription") = value
            End Set
        End Property

        Public Property PropertyGroupID() As Integer
            Get
                Return CType(Me.GetValue("PropertyGroupID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("PropertyGroupID") = value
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

        Public Property EntityID() As Integer
            Get
                Return CType(Me.GetValue("EntityID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("EntityID") = value
            End Set
        End Property

        Public Property Location1() As String
            Get
                Return CType(Me.GetValue("Location1"), String)
            End Get
            Set(ByVal value As String)
                Me("Location1") = value
            End Set
        End Property

        Public Property Location2() As String
            Get
                Return CType(Me.GetValue("Location2"), String)
            End Get
            Set(ByVal value As String)
                Me("Location2") = value
            End Set
        End Property

        Public Property Location3() As String
            Get
                Return CType(Me.GetValue("Location3"), String)
            End Get
            Set(ByVal value As String)
                Me("Location3") = value
            End Set
        End Property

        Public Property UserIDReceived() As Integer
            Get
                Return CType(Me.GetValue("UserIDReceived"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("UserIDReceived") = value
            End Set
        End Property

        Public Property Amount() As Integer
            Get
                Return CType(Me.GetValue("Amount"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Amount") = value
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

        Public Property DateReceived() As Date
            Get
                Return CType(Me.GetValue("DateReceived"), Date)
            End Get
            Set(ByVal value As Date)
                Me("DateReceived") = value
            End Set
        End Property

        Public Property DateReleased() As Date
            Get
                Return CType(Me.GetValue("DateReleased"), Date)
            End Get
            Set(ByVal value As Date)
                Me("DateReleased") = value
            End Set
        End Property

        Public Property ItemNumber() As String
            Get
                Return CType(Me.GetValue("ItemNumber"), String)
            End Get
            Set(ByVal value As String)
                Me("ItemNumber") = value
            End Set
        End Property

        Public Property UserIDReleased() As Integer
            Get
                Return CType(Me.GetValue("UserIDReleased"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("UserIDReleased") = value
            End Set
        End Property

        Public Property BatchNumber() As String
            Get
                Return CType(Me.GetValue("BatchNumber"), String)
            End Get
            Set(ByVal value As String)
                Me("BatchNumber") = value
            End Set
        End Property

        Public Property ReleasedTo() As String
            Get
                Return CType(Me.GetValue("ReleasedTo"), String)
            End Get
            Set(ByVal value As String)
                Me("ReleasedTo") = value
            End Set
        End Property

        Public Property TransID() As Integer
            Get
                Return CType(Me.GetValue("TransID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("TransID") = value
            End Set
        End Property

        Public Property Condition() As Integer
            Get
                Return CType(Me.GetValue("Condition"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Condition") = value
            End Set
        End Property

        Public Property VendorEntityID() As Integer
            Get
                Return CType(Me.GetValue("VendorEntityID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("VendorEntityID") = value
            End Set
        End Property

        Public Property OriginalValue() As Integer
            Get
                Return CType(Me.GetValue("OriginalValue"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("OriginalValue") = value
            End Set
        End Property

        Public Property DateRetired() As Date
            Get
                Return CType(Me.GetValue("DateRetired"), Date)
            End Get
            Set(ByVal value As Date)
                Me("DateRetired") = value
            End Set
        End Property

        Public Property DateFacilityReceived() As Date
            Get
                Return CType(Me.GetValue("DateFacilityReceived"), Date)
            End Get
            Set(ByVal value As Date)
                Me("DateFacilityReceived") = value
            End Set
        End Property

        Public Property UserIDRetired() As Integer
            Get
                Return CType(Me.GetValue("UserIDRetired"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("UserIDRetired") = value
            End Set
        End Property

        Public Property DatePosted() As Date
            Get
                Return CType(Me.GetValue("DatePosted"), Date)
            End Get
            Set(ByVal value As Date)
                Me("DatePosted") = value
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

        Public Property InventoryEntityID() As Integer
            Get
                Return CType(Me.GetValue("InventoryEntityID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("InventoryEntityID") = value
            End Set
        End Property

        Public Property DateReturned() As Date
            Get
                Return CType(Me.GetValue("DateReturned"), Date)
            End Get
            Set(ByVal value As Date)
                Me("DateReturned") = value
            End Set
        End Property

        Public Property UserIDReturned() As Integer
            Get
                Return CType(Me.GetValue("UserIDReturned"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("UserIDReturned") = value
            End Set
        End Property

        Public Property GUIDFacilityReceiveBatch() As String
            Get
                Return CType(Me.GetValue("GUIDFacilityReceiveBatch"), String)
            End Get
            Set(ByVal value As String)
                Me("GUIDFacilityReceiveBatch") = value
            End Set
        End Property

        Public Property GUIDReceiveBatch() As String
            Get
                Return CType(Me.GetValue("GUIDReceiveBatch"), String)
            End Get
            Set(ByVal value As String)
                Me("GUIDReceiveBatch") = value
            End Set
        End Property

        Public Property GUIDReleaseBatch() As String
            Get
                Return CType(Me.GetValue("GUIDReleaseBatch"), String)
            End Get
            Set(ByVal value As String)
                Me("GUIDReleaseBatch") = value
            End Set
        End Property

        Public Property GUIDReturnBatch() As String
            Get
                Return CType(Me.GetValue("GUIDReturnBatch"), String)
            End Get
            Set(ByVal value As String)
                Me("GUIDReturnBatch") = value
            End Set
        End Property

        Public Property GUIDRetireBatch() As String
            Get
                Return CType(Me.GetValue("GUIDRetireBatch"), String)
            End Get
            Set(ByVal value As String)
                Me("GUIDRetireBatch") = value
            End Set
        End Property

        Public Property UserIDUpdate() As Integer
            Get
                Return CType(Me.GetValue("UserIDUpdate"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("UserIDUpdate") = value
            End Set
        End Property
    End Class
End Class
