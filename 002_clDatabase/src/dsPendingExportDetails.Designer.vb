Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet of the PendingExportsDetails table, in the plain form of a DataSet designer file (the
'''columns follow the table's adapter and SQL). The shared parts are in TypedDataSets.vb.
'''</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class dsPendingExportDetails
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New
        Me.DataSetName = "dsPendingExportDetails"
        Me.Tables.Add(New PendingExportsDetailsDataTable())
    End Sub

    Public ReadOnly Property PendingExportsDetails() As PendingExportsDetailsDataTable
        Get
            Return CType(Me.Tables("PendingExportsDetails"), PendingExportsDetailsDataTable)
        End Get
    End Property

    Partial Public Class PendingExportsDetailsDataTable
        Inherits TypedDataTable(Of PendingExportsDetailsRow)

        Public Sub New()
            MyBase.New("PendingExportsDetails")
            Me.AddColumn("PendingExportDetailID", GetType(Integer), AllowNull:=False, Identity:=True)
            Me.AddColumn("PendingExportID", GetType(Integer), AllowNull:=False)
            Me.AddColumn("PendingExportAttemptDate", GetType(Date), AllowNull:=False)
            Me.AddColumn("Response", GetType(String), AllowNull:=False, MaxLength:=2500)
            Me.AddColumn("Success", GetType(Boolean), AllowNull:=False)
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.Columns("PendingExportDetailID")}
        End Sub

        Public Function NewPendingExportsDetailsRow() As PendingExportsDetailsRow
            Return CType(Me.NewRow, PendingExportsDetailsRow)
        End Function

        Public Sub AddPendingExportsDetailsRow(ByVal row As PendingExportsDetailsRow)
            Me.Rows.Add(row)
        End Sub
    End Class

    Partial Public Class PendingExportsDetailsRow
        Inherits TypedDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property PendingExportDetailID() As Integer
            Get
                Return CType(Me.GetValue("PendingExportDetailID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("PendingExportDetailID") = value
            End Set
        End Property

        Public Property PendingExportID() As Integer
            Get
                Return CType(Me.GetValue("PendingExportID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("PendingExportID") = value
            End Set
        End Property

        Public Property PendingExportAttemptDate() As Date
            Get
                Return CType(Me.GetValue("PendingExportAttemptDate"), Date)
            End Get
            Set(ByVal value As Date)
                Me("PendingExportAttemptDate") = value
            End Set
        End Property

        Public Property Response() As String
            Get
                Return CType(Me.GetValue("Response"), String)
            End Get
            Set(ByVal value As String)
                Me("Response") = value
            End Set
        End Property

        Public Property Success() As Boolean
            Get
                Return CType(Me.GetValue("Success"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("Success") = value
            End Set
        End Property
    End Class
End Class
