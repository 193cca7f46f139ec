Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet of the Sites table, in the plain form of a DataSet designer file (the
'''columns follow the table's adapter and SQL). The shared parts are in TypedDataSets.vb.
'''</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class dsSites
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New
        Me.DataSetName = "dsSites"
        Me.Tables.Add(New SitesDataTable())
    End Sub

    Public ReadOnly Property Sites() As SitesDataTable
        Get
            Return CType(Me.Tables("Sites"), SitesDataTable)
        End Get
    End Property

    Partial Public Class SitesDataTable
        Inherits TypedDataTable(Of SitesRow)

        Public Sub New()
            MyBase.New("Sites")
            Me.AddColumn("SiteID", GetType(Integer), AllowNull:=False, Identity:=True)
            Me.AddColumn("Name", GetType(String), MaxLength:=30)
            Me.AddColumn("Code", GetType(String), MaxLength:=30)
            Me.AddColumn("IsTraining", GetType(Boolean))
            Me.AddColumn("IsActive", GetType(Boolean))
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.Columns("SiteID")}
        End Sub

        Public Function NewSitesRow() As SitesRow
            Return CType(Me.NewRow, SitesRow)
        End Function

        Public Sub AddSitesRow(ByVal row As SitesRow)
            Me.Rows.Add(row)
        End Sub

        Public Function FindBySiteID(ByVal SiteID As Integer) As SitesRow
            Return CType(Me.Rows.Find(New Object() {SiteID}), SitesRow)
        End Function
    End Class

    Partial Public Class SitesRow
        Inherits TypedDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property SiteID() As Integer
            Get
                Return CType(Me.GetValue("SiteID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("SiteID") = value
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

        Public Property Code() As String
            Get
                Return CType(Me.GetValue("Code"), String)
            End Get
            Set(ByVal value As String)
                Me("Code") = value
            End Set
        End Property

        Public Property IsTraining() As Boolean
            Get
                Return CType(Me.GetValue("IsTraining"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IsTraining") = value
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
