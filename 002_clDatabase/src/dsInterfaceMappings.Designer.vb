Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet of the InterfaceMappings table, in the plain form of a DataSet designer file (the
'''columns follow the table's adapter and SQL). The shared parts are in TypedDataSets.vb.
'''</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class dsInterfaceMappings
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New
        Me.DataSetName = "dsInterfaceMappings"
        Me.Tables.Add(New InterfaceMappingsDataTable())
    End Sub

    Public ReadOnly Property InterfaceMappings() As InterfaceMappingsDataTable
        Get
            Return CType(Me.Tables("InterfaceMappings"), InterfaceMappingsDataTable)
        End Get
    End Property

    Partial Public Class InterfaceMappingsDataTable
        Inherits TypedDataTable(Of InterfaceMappingsRow)

        Public Sub New()
            MyBase.New("InterfaceMappings")
            Me.AddColumn("InterfaceMappingID", GetType(Integer), AllowNull:=False, Identity:=True)
            Me.AddColumn("InterfaceType", GetType(Integer), AllowNull:=False)
            Me.AddColumn("Mapping1ID", GetType(Integer))
            Me.AddColumn("Mapping2ID", GetType(Integer))
            Me.AddColumn("ExportID", GetType(String), AllowNull:=False, MaxLength:=100)
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.Columns("InterfaceMappingID")}
        End Sub

        Public Function NewInterfaceMappingsRow() As InterfaceMappingsRow
            Return CType(Me.NewRow, InterfaceMappingsRow)
        End Function

        Public Sub AddInterfaceMappingsRow(ByVal row As InterfaceMappingsRow)
            Me.Rows.Add(row)
        End Sub
    End Class

    Partial Public Class InterfaceMappingsRow
        Inherits TypedDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property InterfaceMappingID() As Integer
            Get
                Return CType(Me.GetValue("InterfaceMappingID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("InterfaceMappingID") = value
            End Set
        End Property

        Public Property InterfaceType() As Integer
            Get
                Return CType(Me.GetValue("InterfaceType"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("InterfaceType") = value
            End Set
        End Property

        Public Property Mapping1ID() As Integer
            Get
                Return CType(Me.GetValue("Mapping1ID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Mapping1ID") = value
            End Set
        End Property

        Public Property Mapping2ID() As Integer
            Get
                Return CType(Me.GetValue("Mapping2ID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Mapping2ID") = value
            End Set
        End Property

        Public Property ExportID() As String
            Get
                Return CType(Me.GetValue("ExportID"), String)
            End Get
            Set(ByVal value As String)
                Me("ExportID") = value
            End Set
        End Property
    End Class
End Class
