Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet of the FinancialInterfaceDetails table, in the plain form of a DataSet designer file (the
'''columns follow the table's adapter and SQL). The shared parts are in TypedDataSets.vb.
'''</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class dsFinancialInterfaceDetails
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New
        Me.DataSetName = "dsFinancialInterfaceDetails"
        Me.Tables.Add(New FinancialInterfaceDetailsDataTable())
    End Sub

    Public ReadOnly Property FinancialInterfaceDetails() As FinancialInterfaceDetailsDataTable
        Get
            Return CType(Me.Tables("FinancialInterfaceDetails"), FinancialInterfaceDetailsDataTable)
        End Get
    End Property

    Partial Public Class FinancialInterfaceDetailsDataTable
        Inherits TypedDataTable(Of FinancialInterfaceDetailsRow)

        Public Sub New()
            MyBase.New("FinancialInterfaceDetails")
            Me.AddColumn("FinancialInterfaceDetailID", GetType(Integer), AllowNull:=False, Identity:=True)
            Me.AddColumn("FinancialInterfaceID", GetType(Integer), AllowNull:=False)
            Me.AddColumn("AttemptDate", GetType(Date), AllowNull:=False)
            Me.AddColumn("Response", GetType(String), AllowNull:=False, MaxLength:=2500)
            Me.AddColumn("Success", GetType(Boolean), AllowNull:=False)
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.Columns("FinancialInterfaceDetailID")}
        End Sub

        Public Function NewFinancialInterfaceDetailsRow() As FinancialInterfaceDetailsRow
            Return CType(Me.NewRow, FinancialInterfaceDetailsRow)
        End Function

        Public Sub AddFinancialInterfaceDetailsRow(ByVal row As FinancialInterfaceDetailsRow)
            Me.Rows.Add(row)
        End Sub
    End Class

    Partial Public Class FinancialInterfaceDetailsRow
        Inherits TypedDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property FinancialInterfaceDetailID() As Integer
            Get
                Return CType(Me.GetValue("FinancialInterfaceDetailID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("FinancialInterfaceDetailID") = value
            End Set
        End Property

        Public Property FinancialInterfaceID() As Integer
            Get
                Return CType(Me.GetValue("FinancialInterfaceID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("FinancialInterfaceID") = value
            End Set
        End Property

        Public Property AttemptDate() As Date
            Get
                Return CType(Me.GetValue("AttemptDate"), Date)
            End Get
            Set(ByVal value As Date)
                Me("AttemptDate") = value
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
