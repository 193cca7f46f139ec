Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet of the CheckGroups table, in the plain form of a DataSet designer file (the
'''columns follow the table's adapter and SQL). The shared parts are in TypedDataSets.vb.
'''</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class dsCheckGroups
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New
        Me.DataSetName = "dsCheckGroups"
        Me.Tables.Add(New CheckGroupsDataTable())
    End Sub

    Public ReadOnly Property CheckGroups() As CheckGroupsDataTable
        Get
            Return CType(Me.Tables("CheckGroups"), CheckGroupsDataTable)
        End Get
    End Property

    Partial Public Class CheckGroupsDataTable
        Inherits TypedDataTable(Of CheckGroupsRow)

        Public Sub New()
            MyBase.New("CheckGroups")
            Me.AddColumn("GroupID", GetType(Integer), AllowNull:=False, Identity:=True)
            Me.AddColumn("BankAccountID", GetType(Integer), AllowNull:=False)
            Me.AddColumn("GroupName", GetType(String), AllowNull:=False, MaxLength:=50)
            Me.AddColumn("LastCheck", GetType(Integer), AllowNull:=False)
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.Columns("GroupID")}
        End Sub

        Public Function NewCheckGroupsRow() As CheckGroupsRow
            Return CType(Me.NewRow, CheckGroupsRow)
        End Function

        Public Sub AddCheckGroupsRow(ByVal row As CheckGroupsRow)
            Me.Rows.Add(row)
        End Sub
    End Class

    Partial Public Class CheckGroupsRow
        Inherits TypedDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property GroupID() As Integer
            Get
                Return CType(Me.GetValue("GroupID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("GroupID") = value
            End Set
        End Property

        Public Property BankAccountID() As Integer
            Get
                Return CType(Me.GetValue("BankAccountID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("BankAccountID") = value
            End Set
        End Property

        Public Property GroupName() As String
            Get
                Return CType(Me.GetValue("GroupName"), String)
            End Get
            Set(ByVal value As String)
                Me("GroupName") = value
            End Set
        End Property

        Public Property LastCheck() As Integer
            Get
                Return CType(Me.GetValue("LastCheck"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("LastCheck") = value
            End Set
        End Property
    End Class
End Class
