Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet of the Tags table, in the plain form of a DataSet designer file (the
'''columns follow the table's adapter and SQL). The shared parts are in TypedDataSets.vb.
'''</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class dsTags
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New
        Me.DataSetName = "dsTags"
        Me.Tables.Add(New TagsDataTable())
    End Sub

    Public ReadOnly Property Tags() As TagsDataTable
        Get
            Return CType(Me.Tables("Tags"), TagsDataTable)
        End Get
    End Property

    Partial Public Class TagsDataTable
        Inherits TypedDataTable(Of TagsRow)

        Public Sub New()
            MyBase.New("Tags")
            Me.AddColumn("TagID", GetType(Integer), AllowNull:=False, Identity:=True)
            Me.AddColumn("Name", GetType(String), AllowNull:=False, MaxLength:=50)
            Me.AddColumn("IsActive", GetType(Boolean), AllowNull:=False)
            Me.AddColumn("CheckPaidTo", GetType(String), AllowNull:=False, MaxLength:=50, DefaultValue:="")
            Me.AddColumn("CheckMemo", GetType(String), AllowNull:=False, MaxLength:=200, DefaultValue:="")
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.Columns("TagID")}
        End Sub

        Public Function NewTagsRow() As TagsRow
            Return CType(Me.NewRow, TagsRow)
        End Function

        Public Sub AddTagsRow(ByVal row As TagsRow)
            Me.Rows.Add(row)
        End Sub
    End Class

    Partial Public Class TagsRow
        Inherits TypedDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property TagID() As Integer
            Get
                Return CType(Me.GetValue("TagID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("TagID") = value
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

        Public Property IsActive() As Boolean
            Get
                Return CType(Me.GetValue("IsActive"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IsActive") = value
            End Set
        End Property

        Public Property CheckPaidTo() As String
            Get
                Return CType(Me.GetValue("CheckPaidTo"), String)
            End Get
            Set(ByVal value As String)
                Me("CheckPaidTo") = value
            End Set
        End Property

        Public Property CheckMemo() As String
            Get
                Return CType(Me.GetValue("CheckMemo"), String)
            End Get
            Set(ByVal value As String)
                Me("CheckMemo") = value
            End Set
        End Property
    End Class
End Class
