Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet of the WebResidents table, in the plain form of a DataSet designer file (the
'''columns follow the table's adapter and SQL). The shared parts are in TypedDataSets.vb.
'''</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class dsWebResidents
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New
        Me.DataSetName = "dsWebResidents"
        Me.Tables.Add(New WebResidentsDataTable())
    End Sub

    Public ReadOnly Property WebResidents() As WebResidentsDataTable
        Get
            Return CType(Me.Tables("WebResidents"), WebResidentsDataTable)
        End Get
    End Property

    Partial Public Class WebResidentsDataTable
        Inherits TypedDataTable(Of WebResidentsRow)

        Public Sub New()
            MyBase.New("WebResidents")
            Me.AddColumn("WebResidentID", GetType(Integer), AllowNull:=False, Identity:=True)
            Me.AddColumn("ResidentEntityID", GetType(Integer), AllowNull:=False)
            Me.AddColumn("NeedsUpload", GetType(Boolean), AllowNull:=False)
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.Columns("WebResidentID")}
        End Sub

        Public Function NewWebResidentsRow() As WebResidentsRow
            Return CType(Me.NewRow, WebResidentsRow)
        End Function

        Public Sub AddWebResidentsRow(ByVal row As WebResidentsRow)
            Me.Rows.Add(row)
        End Sub
    End Class

    Partial Public Class WebResidentsRow
        Inherits TypedDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property WebResidentID() As Integer
            Get
                Return CType(Me.GetValue("WebResidentID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("WebResidentID") = value
            End Set
        End Property

        Public Property ResidentEntityID() As Integer
            Get
                Return CType(Me.GetValue("ResidentEntityID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("ResidentEntityID") = value
            End Set
        End Property

        Public Property NeedsUpload() As Boolean
            Get
                Return CType(Me.GetValue("NeedsUpload"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("NeedsUpload") = value
            End Set
        End Property
    End Class
End Class
