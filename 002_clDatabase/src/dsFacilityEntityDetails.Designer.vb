Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet of the FacilityEntityDetails table, in the plain form of a DataSet designer file (the
'''columns follow the table's adapter and SQL). The shared parts are in TypedDataSets.vb.
'''</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class dsFacilityEntityDetails
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New
        Me.DataSetName = "dsFacilityEntityDetails"
        Me.Tables.Add(New FacilityEntityDetailsDataTable())
    End Sub

    Public ReadOnly Property FacilityEntityDetails() As FacilityEntityDetailsDataTable
        Get
            Return CType(Me.Tables("FacilityEntityDetails"), FacilityEntityDetailsDataTable)
        End Get
    End Property

    Partial Public Class FacilityEntityDetailsDataTable
        Inherits TypedDataTable(Of FacilityEntityDetailsRow)

        Public Sub New()
            MyBase.New("FacilityEntityDetails")
            Me.AddColumn("FacilityEntityDetailID", GetType(Integer), AllowNull:=False, Identity:=True)
            Me.AddColumn("EntityID", GetType(Integer), AllowNull:=False)
            Me.AddColumn("FacilityID", GetType(Integer), AllowNull:=False)
            Me.AddColumn("DateLastPayroll", GetType(Date), AllowNull:=False)
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.Columns("FacilityEntityDetailID")}
        End Sub

        Public Function NewFacilityEntityDetailsRow() As FacilityEntityDetailsRow
            Return CType(Me.NewRow, FacilityEntityDetailsRow)
        End Function

        Public Sub AddFacilityEntityDetailsRow(ByVal row As FacilityEntityDetailsRow)
            Me.Rows.Add(row)
        End Sub
    End Class

    Partial Public Class FacilityEntityDetailsRow
        Inherits TypedDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property FacilityEntityDetailID() As Integer
            Get
                Return CType(Me.GetValue("FacilityEntityDetailID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("FacilityEntityDetailID") = value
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

        Public Property FacilityID() As Integer
            Get
                Return CType(Me.GetValue("FacilityID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("FacilityID") = value
            End Set
        End Property

        Public Property DateLastPayroll() As Date
            Get
                Return CType(Me.GetValue("DateLastPayroll"), Date)
            End Get
            Set(ByVal value As Date)
                Me("DateLastPayroll") = value
            End Set
        End Property
    End Class
End Class
