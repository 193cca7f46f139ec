Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet of the ResidentInvoiceDetails table, in the plain form of a DataSet designer file (the
'''columns follow the table's adapter and SQL). The shared parts are in TypedDataSets.vb.
'''</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class dsResidentInvoiceDetails
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New
        Me.DataSetName = "dsResidentInvoiceDetails"
        Me.Tables.Add(New ResidentInvoiceDetailsDataTable())
    End Sub

    Public ReadOnly Property ResidentInvoiceDetails() As ResidentInvoiceDetailsDataTable
        Get
            Return CType(Me.Tables("ResidentInvoiceDetails"), ResidentInvoiceDetailsDataTable)
        End Get
    End Property

    Partial Public Class ResidentInvoiceDetailsDataTable
        Inherits TypedDataTable(Of ResidentInvoiceDetailsRow)

        Public Sub New()
            MyBase.New("ResidentInvoiceDetails")
            Me.AddColumn("ResidentInvoiceDetailID", GetType(Integer), AllowNull:=False, Identity:=True)
            Me.AddColumn("GUIDRef", GetType(Guid), AllowNull:=False)
            Me.AddColumn("ResidentEntityID", GetType(Integer), AllowNull:=False)
            Me.AddColumn("InvoiceID", GetType(Integer), AllowNull:=False)
            Me.AddColumn("DateCreated", GetType(Date), AllowNull:=False)
            Me.AddColumn("DateConfirmed", GetType(Date), AllowNull:=False)
            Me.AddColumn("SigningUserID", GetType(Integer), AllowNull:=False)
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.Columns("ResidentInvoiceDetailID")}
        End Sub

        Public Function NewResidentInvoiceDetailsRow() As ResidentInvoiceDetailsRow
            Return CType(Me.NewRow, ResidentInvoiceDetailsRow)
        End Function

        Public Sub AddResidentInvoiceDetailsRow(ByVal row As ResidentInvoiceDetailsRow)
            Me.Rows.Add(row)
        End Sub
    End Class

    Partial Public Class ResidentInvoiceDetailsRow
        Inherits TypedDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property ResidentInvoiceDetailID() As Integer
            Get
                Return CType(Me.GetValue("ResidentInvoiceDetailID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("ResidentInvoiceDetailID") = value
            End Set
        End Property

        Public Property GUIDRef() As Guid
            Get
                Return CType(Me.GetValue("GUIDRef"), Guid)
            End Get
            Set(ByVal value As Guid)
                Me("GUIDRef") = value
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

        Public Property InvoiceID() As Integer
            Get
                Return CType(Me.GetValue("InvoiceID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("InvoiceID") = value
            End Set
        End Property

        Public Property DateCreated() As Date
            Get
                Return CType(Me.GetValue("DateCreated"), Date)
            End Get
            Set(ByVal value As Date)
                Me("DateCreated") = value
            End Set
        End Property

        Public Property DateConfirmed() As Date
            Get
                Return CType(Me.GetValue("DateConfirmed"), Date)
            End Get
            Set(ByVal value As Date)
                Me("DateConfirmed") = value
            End Set
        End Property

        Public Property SigningUserID() As Integer
            Get
                Return CType(Me.GetValue("SigningUserID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("SigningUserID") = value
            End Set
        End Property
    End Class
End Class
