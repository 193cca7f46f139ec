Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet of the PerDiem table, in the plain form of a DataSet designer file (the
'''columns follow the table's adapter and SQL). The shared parts are in TypedDataSets.vb.
'''</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class dsPerDiem
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New
        Me.DataSetName = "dsPerDiem"
        Me.Tables.Add(New PerDiemDataTable())
    End Sub

    Public ReadOnly Property PerDiem() As PerDiemDataTable
        Get
            Return CType(Me.Tables("PerDiem"), PerDiemDataTable)
        End Get
    End Property

    Partial Public Class PerDiemDataTable
        Inherits TypedDataTable(Of PerDiemRow)

        Public Sub New()
            MyBase.New("PerDiem")
            Me.AddColumn("PerDiemID", GetType(Integer), AllowNull:=False, Identity:=True)
            Me.AddColumn("EntityID", GetType(Integer), AllowNull:=False)
            Me.AddColumn("PerDiemEntityID", GetType(Integer), AllowNull:=False)
            Me.AddColumn("UserIDOpen", GetType(Integer), AllowNull:=False)
            Me.AddColumn("UserIDClose", GetType(Integer), AllowNull:=False)
            Me.AddColumn("IsClosed", GetType(Boolean), AllowNull:=False)
            Me.AddColumn("DateStart", GetType(Date), AllowNull:=False)
            Me.AddColumn("DateEnd", GetType(Date), AllowNull:=False)
            Me.AddColumn("DateOpened", GetType(Date), AllowNull:=False)
            Me.AddColumn("DateClosed", GetType(Date), AllowNull:=False)
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.Columns("PerDiemID")}
        End Sub

        Public Function NewPerDiemRow() As PerDiemRow
            Return CType(Me.NewRow, PerDiemRow)
        End Function

        Public Sub AddPerDiemRow(ByVal row As PerDiemRow)
            Me.Rows.Add(row)
        End Sub
    End Class

    Partial Public Class PerDiemRow
        Inherits TypedDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property PerDiemID() As Integer
            Get
                Return CType(Me.GetValue("PerDiemID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("PerDiemID") = value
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

        Public Property PerDiemEntityID() As Integer
            Get
                Return CType(Me.GetValue("PerDiemEntityID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("PerDiemEntityID") = value
            End Set
        End Property

        Public Property UserIDOpen() As Integer
            Get
                Return CType(Me.GetValue("UserIDOpen"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("UserIDOpen") = value
            End Set
        End Property

        Public Property UserIDClose() As Integer
            Get
                Return CType(Me.GetValue("UserIDClose"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("UserIDClose") = value
            End Set
        End Property

        Public Property IsClosed() As Boolean
            Get
                Return CType(Me.GetValue("IsClosed"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IsClosed") = value
            End Set
        End Property

        Public Property DateStart() As Date
            Get
                Return CType(Me.GetValue("DateStart"), Date)
            End Get
            Set(ByVal value As Date)
                Me("DateStart") = value
            End Set
        End Property

        Public Property DateEnd() As Date
            Get
                Return CType(Me.GetValue("DateEnd"), Date)
            End Get
            Set(ByVal value As Date)
                Me("DateEnd") = value
            End Set
        End Property

        Public Property DateOpened() As Date
            Get
                Return CType(Me.GetValue("DateOpened"), Date)
            End Get
            Set(ByVal value As Date)
                Me("DateOpened") = value
            End Set
        End Property

        Public Property DateClosed() As Date
            Get
                Return CType(Me.GetValue("DateClosed"), Date)
            End Get
            Set(ByVal value As Date)
                Me("DateClosed") = value
            End Set
        End Property
    End Class
End Class
