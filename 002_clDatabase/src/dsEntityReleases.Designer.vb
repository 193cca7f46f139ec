Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet of the EntityReleases table, in the plain form of a DataSet designer file (the
'''columns follow the table's adapter and SQL). The shared parts are in TypedDataSets.vb.
'''</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class dsEntityReleases
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New
        Me.DataSetName = "dsEntityReleases"
        Me.Tables.Add(New EntityReleasesDataTable())
    End Sub

    Public ReadOnly Property EntityReleases() As EntityReleasesDataTable
        Get
            Return CType(Me.Tables("EntityReleases"), EntityReleasesDataTable)
        End Get
    End Property

    Partial Public Class EntityReleasesDataTable
        Inherits TypedDataTable(Of EntityReleasesRow)

        Public Sub New()
            MyBase.New("EntityReleases")
            Me.AddColumn("EntityReleaseID", GetType(Integer), AllowNull:=False, Identity:=True)
            Me.AddColumn("EntityID", GetType(Integer), AllowNull:=False)
            Me.AddColumn("ReleaseStep", GetType(Integer), AllowNull:=False)
            Me.AddColumn("LastUpdated", GetType(Date), AllowNull:=False)
            Me.AddColumn("EntityReleaseVersion", GetType(Byte()))
            Me.AddColumn("StationID", GetType(Integer))
            Me.AddColumn("StationType", GetType(Integer))
            Me.AddColumn("UserID", GetType(Integer))
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.Columns("EntityReleaseID")}
        End Sub

        Public Function NewEntityReleasesRow() As EntityReleasesRow
            Return CType(Me.NewRow, EntityReleasesRow)
        End Function

        Public Sub AddEntityReleasesRow(ByVal row As EntityReleasesRow)
            Me.Rows.Add(row)
        End Sub
    End Class

    Partial Public Class EntityReleasesRow
        Inherits TypedDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property EntityReleaseID() As Integer
            Get
                Return CType(Me.GetValue("EntityReleaseID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("EntityReleaseID") = value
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

        Public Property ReleaseStep() As Integer
            Get
                Return CType(Me.GetValue("ReleaseStep"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("ReleaseStep") = value
            End Set
        End Property

        Public Property LastUpdated() As Date
            Get
                Return CType(Me.GetValue("LastUpdated"), Date)
            End Get
            Set(ByVal value As Date)
                Me("LastUpdated") = value
            End Set
        End Property

        Public Property StationID() As Integer
            Get
                Return CType(Me.GetValue("StationID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("StationID") = value
            End Set
        End Property

        Public Property StationType() As Integer
            Get
                Return CType(Me.GetValue("StationType"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("StationType") = value
            End Set
        End Property

        Public Property UserID() As Integer
            Get
                Return CType(Me.GetValue("UserID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("UserID") = value
            End Set
        End Property
    End Class
End Class
