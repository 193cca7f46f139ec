Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet of the PendingExports table, in the plain form of a DataSet designer file (the
'''columns follow the table's adapter and SQL). The shared parts are in TypedDataSets.vb.
'''</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class dsPendingExports
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New
        Me.DataSetName = "dsPendingExports"
        Me.Tables.Add(New PendingExportsDataTable())
    End Sub

    Public ReadOnly Property PendingExports() As PendingExportsDataTable
        Get
            Return CType(Me.Tables("PendingExports"), PendingExportsDataTable)
        End Get
    End Property

    Partial Public Class PendingExportsDataTable
        Inherits TypedDataTable(Of PendingExportsRow)

        Public Sub New()
            MyBase.New("PendingExports")
            Me.AddColumn("PendingExportID", GetType(Integer), AllowNull:=False, Identity:=True)
            Me.AddColumn("ExportType", GetType(Integer), AllowNull:=False)
            Me.AddColumn("ExportDate", GetType(Date), AllowNull:=False)
            Me.AddColumn("IsExported", GetType(Boolean), AllowNull:=False)
            Me.AddColumn("ExportData", GetType(String), AllowNull:=False, MaxLength:=Integer.MaxValue)
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.Columns("PendingExportID")}
        End Sub

        Public Function NewPendingExportsRow() As PendingExportsRow
            Return CType(Me.NewRow, PendingExportsRow)
        End Function

        Public Sub AddPendingExportsRow(ByVal row As PendingExportsRow)
            Me.Rows.Add(row)
        End Sub
    End Class

    Partial Public Class PendingExportsRow
        Inherits TypedDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property PendingExportID() As Integer
            Get
                Return CType(Me.GetValue("PendingExportID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("PendingExportID") = value
            End Set
        End Property

        Public Property ExportType() As Integer
            Get
                Return CType(Me.GetValue("ExportType"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("ExportType") = value
            End Set
        End Property

        Public Property ExportDate() As Date
            Get
                Return CType(Me.GetValue("ExportDate"), Date)
            End Get
            Set(ByVal value As Date)
                Me("ExportDate") = value
            End Set
        End Property

        Public Property IsExported() As Boolean
            Get
                Return CType(Me.GetValue("IsExported"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IsExported") = value
            End Set
        End Property

        Public Property ExportData() As String
            Get
                Return CType(Me.GetValue("ExportData"), String)
            End Get
            Set(ByVal value As String)
                Me("ExportData") = value
            End Set
        End Property
    End Class
End Class
