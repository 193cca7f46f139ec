Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet of the FinancialInterfaces table, in the plain form of a DataSet designer file (the
'''columns follow the table's adapter and SQL). The shared parts are in TypedDataSets.vb.
'''</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class dsFinancialInterfaces
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New
        Me.DataSetName = "dsFinancialInterfaces"
        Me.Tables.Add(New FinancialInterfacesDataTable())
    End Sub

    Public ReadOnly Property FinancialInterfaces() As FinancialInterfacesDataTable
        Get
            Return CType(Me.Tables("FinancialInterfaces"), FinancialInterfacesDataTable)
        End Get
    End Property

    Partial Public Class FinancialInterfacesDataTable
        Inherits TypedDataTable(Of FinancialInterfacesRow)

        Public Sub New()
            MyBase.New("FinancialInterfaces")
            Me.AddColumn("FinancialInterfacesID", GetType(Integer), AllowNull:=False, Identity:=True)
            Me.AddColumn("Guid", GetType(Guid), AllowNull:=False)
            Me.AddColumn("Type", GetType(Integer), AllowNull:=False)
            Me.AddColumn("DateCreated", GetType(Date), AllowNull:=False)
            Me.AddColumn("IsComplete", GetType(Boolean), AllowNull:=False)
            Me.AddColumn("TransactionID", GetType(Integer), AllowNull:=False)
            Me.AddColumn("EntityID", GetType(Integer), AllowNull:=False)
            Me.AddColumn("FacilityID", GetType(Integer), AllowNull:=False, DefaultValue:=1)
            Me.AddColumn("Attempts", GetType(Integer))
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.Columns("FinancialInterfacesID")}
        End Sub

        Public Function NewFinancialInterfacesRow() As FinancialInterfacesRow
            Return CType(Me.NewRow, FinancialInterfacesRow)
        End Function

        Public Sub AddFinancialInterfacesRow(ByVal row As FinancialInterfacesRow)
            Me.Rows.Add(row)
        End Sub
    End Class

    Partial Public Class FinancialInterfacesRow
        Inherits TypedDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property FinancialInterfacesID() As Integer
            Get
                Return CType(Me.GetValue("FinancialInterfacesID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("FinancialInterfacesID") = value
            End Set
        End Property

        Public Property Guid() As Guid
            Get
                Return CType(Me.GetValue("Guid"), Guid)
            End Get
            Set(ByVal value As Guid)
                Me("Guid") = value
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

        Public Property DateCreated() As Date
            Get
                Return CType(Me.GetValue("DateCreated"), Date)
            End Get
            Set(ByVal value As Date)
                Me("DateCreated") = value
            End Set
        End Property

        Public Property IsComplete() As Boolean
            Get
                Return CType(Me.GetValue("IsComplete"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IsComplete") = value
            End Set
        End Property

        Public Property TransactionID() As Integer
            Get
                Return CType(Me.GetValue("TransactionID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("TransactionID") = value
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

        Public Property FacilityID() As Integer
            Get
                Return CType(Me.GetValue("FacilityID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("FacilityID") = value
            End Set
        End Property

        Public Property Attempts() As Integer
            Get
                ' NULL (new rows, and rows from before the version 906 upgrade) reads as no attempts.
                Return If(Me.IsNull("Attempts"), 0, CType(Me("Attempts"), Integer))
            End Get
            Set(ByVal value As Integer)
                Me("Attempts") = value
            End Set
        End Property
    End Class
End Class
