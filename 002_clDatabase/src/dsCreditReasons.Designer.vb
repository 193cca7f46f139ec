Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet of the CreditReasons table, in the plain form of a DataSet designer file (the
'''columns follow the table's adapter and SQL). The shared parts are in TypedDataSets.vb.
'''</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class dsCreditReasons
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New
        Me.DataSetName = "dsCreditReasons"
        Me.Tables.Add(New CreditReasonsDataTable())
    End Sub

    Public ReadOnly Property CreditReasons() As CreditReasonsDataTable
        Get
            Return CType(Me.Tables("CreditReasons"), CreditReasonsDataTable)
        End Get
    End Property

    Partial Public Class CreditReasonsDataTable
        Inherits TypedDataTable(Of CreditReasonsRow)

        Public Sub New()
            MyBase.New("CreditReasons")
            Me.AddColumn("CreditReasonID", GetType(Integer), AllowNull:=False, Identity:=True)
            Me.AddColumn("GUIDRef", GetType(Guid), AllowNull:=False)
            Me.AddColumn("CreditReasonType", GetType(Integer), AllowNull:=False)
            Me.AddColumn("IsActive", GetType(Boolean), AllowNull:=False)
            Me.AddColumn("CodeNumber", GetType(Integer), AllowNull:=False)
            Me.AddColumn("CodeDescription", GetType(String), AllowNull:=False, MaxLength:=255)
            Me.AddColumn("IsCreditInventory", GetType(Boolean), AllowNull:=False)
            Me.AddColumn("CreditType", GetType(Integer), AllowNull:=False)
            Me.AddColumn("UserIDUpdate", GetType(Integer), AllowNull:=False)
            Me.AddColumn("DatePosted", GetType(Date), AllowNull:=False)
            Me.AddColumn("IsUpdated", GetType(Boolean), AllowNull:=False)
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.Columns("CreditReasonID")}
        End Sub

        Public Function NewCreditReasonsRow() As CreditReasonsRow
            Return CType(Me.NewRow, CreditReasonsRow)
        End Function

        Public Sub AddCreditReasonsRow(ByVal row As CreditReasonsRow)
            Me.Rows.Add(row)
        End Sub
    End Class

    Partial Public Class CreditReasonsRow
        Inherits TypedDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property CreditReasonID() As Integer
            Get
                Return CType(Me.GetValue("CreditReasonID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("CreditReasonID") = value
            End Set
        End Property

        Public Property GUIDRef() As Guid
            Get
                Return CType(Me.GetValue("GUIDRef"), Guid)
            End Get
            Set(ByVal value As Guid)
                Me("GUIDRef") = value
            End Set
        End Property

        Public Property CreditReasonType() As Integer
            Get
                Return CType(Me.GetValue("CreditReasonType"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("CreditReasonType") = value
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

        Public Property CodeNumber() As Integer
            Get
                Return CType(Me.GetValue("CodeNumber"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("CodeNumber") = value
            End Set
        End Property

        Public Property CodeDescription() As String
            Get
                Return CType(Me.GetValue("CodeDescription"), String)
            End Get
            Set(ByVal value As String)
                Me("CodeDescription") = value
            End Set
        End Property

        Public Property IsCreditInventory() As Boolean
            Get
                Return CType(Me.GetValue("IsCreditInventory"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IsCreditInventory") = value
            End Set
        End Property

        Public Property CreditType() As Integer
            Get
                Return CType(Me.GetValue("CreditType"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("CreditType") = value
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

        Public Property DatePosted() As Date
            Get
                Return CType(Me.GetValue("DatePosted"), Date)
            End Get
            Set(ByVal value As Date)
                Me("DatePosted") = value
            End Set
        End Property

        Public Property IsUpdated() As Boolean
            Get
                Return CType(Me.GetValue("IsUpdated"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IsUpdated") = value
            End Set
        End Property
    End Class
End Class
