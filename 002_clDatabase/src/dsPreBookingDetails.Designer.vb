Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet of the PreBookingDetails table, in the plain form of a DataSet designer file (the
'''columns follow the table's adapter and SQL). The shared parts are in TypedDataSets.vb.
'''</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class dsPreBookingDetails
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New
        Me.DataSetName = "dsPreBookingDetails"
        Me.Tables.Add(New PreBookingDetailsDataTable())
    End Sub

    Public ReadOnly Property PreBookingDetails() As PreBookingDetailsDataTable
        Get
            Return CType(Me.Tables("PreBookingDetails"), PreBookingDetailsDataTable)
        End Get
    End Property

    Partial Public Class PreBookingDetailsDataTable
        Inherits TypedDataTable(Of PreBookingDetailsRow)

        Public Sub New()
            MyBase.New("PreBookingDetails")
            Me.AddColumn("PreBookingDetailID", GetType(Integer), AllowNull:=False, Identity:=True)
            Me.AddColumn("PreBookingID", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("TransactionID", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.Columns("PreBookingDetailID")}
        End Sub

        Public Function NewPreBookingDetailsRow() As PreBookingDetailsRow
            Return CType(Me.NewRow, PreBookingDetailsRow)
        End Function

        Public Sub AddPreBookingDetailsRow(ByVal row As PreBookingDetailsRow)
            Me.Rows.Add(row)
        End Sub
    End Class

    Partial Public Class PreBookingDetailsRow
        Inherits TypedDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property PreBookingDetailID() As Integer
            Get
                Return CType(Me.GetValue("PreBookingDetailID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("PreBookingDetailID") = value
            End Set
        End Property

        Public Property PreBookingID() As Integer
            Get
                Return CType(Me.GetValue("PreBookingID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("PreBookingID") = value
            End Set
        End Property

        Public Property TransactionID() As Integer
            Get
                Return CType(Me.GetValue("TransactionID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("TransactionID") = value
            End Set
        End Property
    End Class
End Class
