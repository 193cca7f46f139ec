Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet of the FundGroups table, in the plain form of a DataSet designer file (the
'''columns follow the table's adapter and SQL). The shared parts are in TypedDataSets.vb.
'''</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class dsFundGroups
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New
        Me.DataSetName = "dsFundGroups"
        Me.Tables.Add(New FundGroupsDataTable())
    End Sub

    Public ReadOnly Property FundGroups() As FundGroupsDataTable
        Get
            Return CType(Me.Tables("FundGroups"), FundGroupsDataTable)
        End Get
    End Property

    Partial Public Class FundGroupsDataTable
        Inherits TypedDataTable(Of FundGroupsRow)

        Public Sub New()
            MyBase.New("FundGroups")
            Me.AddColumn("FundGroupID", GetType(Integer), AllowNull:=False, Identity:=True)
            Me.AddColumn("Name", GetType(String), MaxLength:=255)
            Me.AddColumn("IsActive", GetType(Boolean))
            Me.AddColumn("PreventSweep", GetType(Boolean))
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.Columns("FundGroupID")}
        End Sub

        Public Function NewFundGroupsRow() As FundGroupsRow
            Return CType(Me.NewRow, FundGroupsRow)
        End Function

        Public Sub AddFundGroupsRow(ByVal row As FundGroupsRow)
            Me.Rows.Add(row)
        End Sub
    End Class

    Partial Public Class FundGroupsRow
        Inherits TypedDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property FundGroupID() As Integer
            Get
                Return CType(Me.GetValue("FundGroupID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("FundGroupID") = value
            End Set
        End Property

        Public Function IsFundGroupIDNull() As Boolean
            Return Me.IsNull("FundGroupID")
        End Function

        Public Sub SetFundGroupIDNull()
            Me("FundGroupID") = Global.System.Convert.DBNull
        End Sub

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

        Public Property PreventSweep() As Boolean
            Get
                Return CType(Me.GetValue("PreventSweep"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("PreventSweep") = value
            End Set
        End Property
    End Class
End Class
