Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet of the ResidentBalanceTypes table, in the plain form of a DataSet designer file (the
'''columns follow the table's adapter and SQL). The shared parts are in TypedDataSets.vb.
'''</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class dsResidentBalanceTypes
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New
        Me.DataSetName = "dsResidentBalanceTypes"
        Me.Tables.Add(New ResidentBalanceTypesDataTable())
    End Sub

    Public ReadOnly Property ResidentBalanceTypes() As ResidentBalanceTypesDataTable
        Get
            Return CType(Me.Tables("ResidentBalanceTypes"), ResidentBalanceTypesDataTable)
        End Get
    End Property

    Partial Public Class ResidentBalanceTypesDataTable
        Inherits TypedDataTable(Of ResidentBalanceTypesRow)

        Public Sub New()
            MyBase.New("ResidentBalanceTypes")
            Me.AddColumn("BalanceTypeID", GetType(Integer), AllowNull:=False, Identity:=True)
            Me.AddColumn("Name", GetType(String), MaxLength:=20)
            Me.AddColumn("LedgerReference", GetType(Integer))
            Me.AddColumn("Type", GetType(Integer))
            Me.AddColumn("IsActive", GetType(Boolean))
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.Columns("BalanceTypeID")}
        End Sub

        Public Function NewResidentBalanceTypesRow() As ResidentBalanceTypesRow
            Return CType(Me.NewRow, ResidentBalanceTypesRow)
        End Function

        Public Sub AddResidentBalanceTypesRow(ByVal row As ResidentBalanceTypesRow)
            Me.Rows.Add(row)
        End Sub
    End Class

    Partial Public Class ResidentBalanceTypesRow
        Inherits TypedDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property BalanceTypeID() As Integer
            Get
                Return CType(Me.GetValue("BalanceTypeID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("BalanceTypeID") = value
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

        Public Property LedgerReference() As Integer
            Get
                Return CType(Me.GetValue("LedgerReference"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("LedgerReference") = value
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

        Public Property IsActive() As Boolean
            Get
                Return CType(Me.GetValue("IsActive"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IsActive") = value
            End Set
        End Property
    End Class
End Class
