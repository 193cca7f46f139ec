Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet of the FundSweepDetails table, in the plain form of a DataSet designer file (the
'''columns follow the table's adapter and SQL). The shared parts are in TypedDataSets.vb.
'''</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class dsFundSweepDetails
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New
        Me.DataSetName = "dsFundSweepDetails"
        Me.Tables.Add(New FundSweepDetailsDataTable())
    End Sub

    Public ReadOnly Property FundSweepDetails() As FundSweepDetailsDataTable
        Get
            Return CType(Me.Tables("FundSweepDetails"), FundSweepDetailsDataTable)
        End Get
    End Property

    Partial Public Class FundSweepDetailsDataTable
        Inherits TypedDataTable(Of FundSweepDetailsRow)

        Public Sub New()
            MyBase.New("FundSweepDetails")
            Me.AddColumn("FundSweepDetailID", GetType(Integer), AllowNull:=False, Identity:=True)
            Me.AddColumn("TransactionID", GetType(Integer), AllowNull:=False)
            Me.AddColumn("StartDate", GetType(Date), AllowNull:=False)
            Me.AddColumn("EndDate", GetType(Date), AllowNull:=False)
            Me.AddColumn("CollectionsSweep", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("FundGroupID", GetType(Integer))
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.Columns("FundSweepDetailID")}
        End Sub

        Public Function NewFundSweepDetailsRow() As FundSweepDetailsRow
            Return CType(Me.NewRow, FundSweepDetailsRow)
        End Function

        Public Sub AddFundSweepDetailsRow(ByVal row As FundSweepDetailsRow)
            Me.Rows.Add(row)
        End Sub
    End Class

    Partial Public Class FundSweepDetailsRow
        Inherits TypedDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property FundSweepDetailID() As Integer
            Get
                Return CType(Me.GetValue("FundSweepDetailID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("FundSweepDetailID") = value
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

        Public Property StartDate() As Date
            Get
                Return CType(Me.GetValue("StartDate"), Date)
            End Get
            Set(ByVal value As Date)
                Me("StartDate") = value
            End Set
        End Property

        Public Property EndDate() As Date
            Get
                Return CType(Me.GetValue("EndDate"), Date)
            End Get
            Set(ByVal value As Date)
                Me("EndDate") = value
            End Set
        End Property

        Public Property CollectionsSweep() As Boolean
            Get
                Return CType(Me.GetValue("CollectionsSweep"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("CollectionsSweep") = value
            End Set
        End Property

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
    End Class
End Class
