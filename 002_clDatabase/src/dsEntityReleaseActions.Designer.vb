Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet of the EntityReleaseActions table, in the plain form of a DataSet designer file (the
'''columns follow the table's adapter and SQL). The shared parts are in TypedDataSets.vb.
'''</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class dsEntityReleaseActions
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New
        Me.DataSetName = "dsEntityReleaseActions"
        Me.Tables.Add(New EntityReleaseActionsDataTable())
    End Sub

    Public ReadOnly Property EntityReleaseActions() As EntityReleaseActionsDataTable
        Get
            Return CType(Me.Tables("EntityReleaseActions"), EntityReleaseActionsDataTable)
        End Get
    End Property

    Partial Public Class EntityReleaseActionsDataTable
        Inherits TypedDataTable(Of EntityReleaseActionsRow)

        Public Sub New()
            MyBase.New("EntityReleaseActions")
            Me.AddColumn("EntityReleaseActionID", GetType(Integer), AllowNull:=False, Identity:=True)
            Me.AddColumn("EntityReleaseID", GetType(Integer), AllowNull:=False)
            Me.AddColumn("ActionType", GetType(String), AllowNull:=False, MaxLength:=100)
            Me.AddColumn("IsProcessed", GetType(Boolean), AllowNull:=False)
            Me.AddColumn("ActionName", GetType(String), AllowNull:=False, MaxLength:=100)
            Me.AddColumn("DataType", GetType(String), AllowNull:=False, MaxLength:=200)
            Me.AddColumn("DataValue1", GetType(String), AllowNull:=False, MaxLength:=2000)
            Me.AddColumn("DataValue2", GetType(String), AllowNull:=False, MaxLength:=2000)
            Me.AddColumn("ProcessType", GetType(Byte), AllowNull:=False, DefaultValue:=0)
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.Columns("EntityReleaseActionID")}
        End Sub

        Public Function NewEntityReleaseActionsRow() As EntityReleaseActionsRow
            Return CType(Me.NewRow, EntityReleaseActionsRow)
        End Function

        Public Sub AddEntityReleaseActionsRow(ByVal row As EntityReleaseActionsRow)
            Me.Rows.Add(row)
        End Sub
    End Class

    Partial Public Class EntityReleaseActionsRow
        Inherits TypedDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property EntityReleaseActionID() As Integer
            Get
                Return CType(Me.GetValue("EntityReleaseActionID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("EntityReleaseActionID") = value
            End Set
        End Property

        Public Property EntityReleaseID() As Integer
            Get
                Return CType(Me.GetValue("EntityReleaseID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("EntityReleaseID") = value
            End Set
        End Property

        Public Property ActionType() As String
            Get
                Return CType(Me.GetValue("ActionType"), String)
            End Get
            Set(ByVal value As String)
                Me("ActionType") = value
            End Set
        End Property

        Public Property IsProcessed() As Boolean
            Get
                Return CType(Me.GetValue("IsProcessed"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IsProcessed") = value
            End Set
        End Property

        Public Property ActionName() As String
            Get
                Return CType(Me.GetValue("ActionName"), String)
            End Get
            Set(ByVal value As String)
                Me("ActionName") = value
            End Set
        End Property

        Public Property DataType() As String
            Get
                Return CType(Me.GetValue("DataType"), String)
            End Get
            Set(ByVal value As String)
                Me("DataType") = value
            End Set
        End Property

        Public Property DataValue1() As String
            Get
                Return CType(Me.GetValue("DataValue1"), String)
            End Get
            Set(ByVal value As String)
                Me("DataValue1") = value
            End Set
        End Property

        Public Property DataValue2() As String
            Get
                Return CType(Me.GetValue("DataValue2"), String)
            End Get
            Set(ByVal value As String)
                Me("DataValue2") = value
            End Set
        End Property

        Public Property ProcessType() As Byte
            Get
                Return CType(Me.GetValue("ProcessType"), Byte)
            End Get
            Set(ByVal value As Byte)
                Me("ProcessType") = value
            End Set
        End Property
    End Class
End Class
