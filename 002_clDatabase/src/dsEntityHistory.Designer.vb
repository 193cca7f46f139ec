Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet of the EntityHistory table, in the plain form of a DataSet designer file (the
'''columns follow the table's adapter and SQL). The shared parts are in TypedDataSets.vb.
'''</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class dsEntityHistory
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New
        Me.DataSetName = "dsEntityHistory"
        Me.Tables.Add(New EntityHistoryDataTable())
    End Sub

    Public ReadOnly Property EntityHistory() As EntityHistoryDataTable
        Get
            Return CType(Me.Tables("EntityHistory"), EntityHistoryDataTable)
        End Get
    End Property

    Partial Public Class EntityHistoryDataTable
        Inherits TypedDataTable(Of EntityHistoryRow)

        Public Sub New()
            MyBase.New("EntityHistory")
            Me.AddColumn("HistoryID", GetType(Integer), AllowNull:=False, Identity:=True)
            Me.AddColumn("EntityID", GetType(Integer), AllowNull:=False)
            Me.AddColumn("UserID", GetType(Integer), AllowNull:=False)
            Me.AddColumn("IsLocationChange", GetType(Boolean), AllowNull:=False)
            Me.AddColumn("IsIDChange", GetType(Boolean), AllowNull:=False)
            Me.AddColumn("DatePosted", GetType(Date), AllowNull:=False)
            Me.AddColumn("SSN", GetType(String), AllowNull:=False, MaxLength:=32)
            Me.AddColumn("Location1", GetType(String), AllowNull:=False, MaxLength:=100)
            Me.AddColumn("Location2", GetType(String), AllowNull:=False, MaxLength:=100)
            Me.AddColumn("Location3", GetType(String), AllowNull:=False, MaxLength:=100)
            Me.AddColumn("Location4", GetType(String), AllowNull:=False, MaxLength:=100)
            Me.AddColumn("PerDiemCustomerID", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("IsPerDiemChange", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("IsPinChange", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("Pin", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.Columns("HistoryID")}
        End Sub

        Public Function NewEntityHistoryRow() As EntityHistoryRow
            Return CType(Me.NewRow, EntityHistoryRow)
        End Function

        Public Sub AddEntityHistoryRow(ByVal row As EntityHistoryRow)
            Me.Rows.Add(row)
        End Sub
    End Class

    Partial Public Class EntityHistoryRow
        Inherits TypedDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property HistoryID() As Integer
            Get
                Return CType(Me.GetValue("HistoryID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("HistoryID") = value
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

        Public Property UserID() As Integer
            Get
                Return CType(Me.GetValue("UserID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("UserID") = value
            End Set
        End Property

        Public Property IsLocationChange() As Boolean
            Get
                Return CType(Me.GetValue("IsLocationChange"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IsLocationChange") = value
            End Set
        End Property

        Public Property IsIDChange() As Boolean
            Get
                Return CType(Me.GetValue("IsIDChange"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IsIDChange") = value
            End Set
        End Property

        Public Property DatePosted() As Date
            Get
                Return CType(Me.GetValue("DatePosted"), Date)
            End Get
            Set(ByVal value As Date)
                Me("DatePosted") = value
            End Set
        End Property

        Public Property SSN() As String
            Get
                Return CType(Me.GetValue("SSN"), String)
            End Get
            Set(ByVal value As String)
                Me("SSN") = value
            End Set
        End Property

        Public Property Location1() As String
            Get
                Return CType(Me.GetValue("Location1"), String)
            End Get
            Set(ByVal value As String)
                Me("Location1") = value
            End Set
        End Property

        Public Property Location2() As String
            Get
                Return CType(Me.GetValue("Location2"), String)
            End Get
            Set(ByVal value As String)
                Me("Location2") = value
            End Set
        End Property

        Public Property Location3() As String
            Get
                Return CType(Me.GetValue("Location3"), String)
            End Get
            Set(ByVal value As String)
                Me("Location3") = value
            End Set
        End Property

        Public Property Location4() As String
            Get
                Return CType(Me.GetValue("Location4"), String)
            End Get
            Set(ByVal value As String)
                Me("Location4") = value
            End Set
        End Property

        Public Property PerDiemCustomerID() As Integer
            Get
                Return CType(Me.GetValue("PerDiemCustomerID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("PerDiemCustomerID") = value
            End Set
        End Property

        Public Property IsPerDiemChange() As Boolean
            Get
                Return CType(Me.GetValue("IsPerDiemChange"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IsPerDiemChange") = value
            End Set
        End Property

        Public Property IsPinChange() As Boolean
            Get
                Return CType(Me.GetValue("IsPinChange"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IsPinChange") = value
            End Set
        End Property

        Public Property Pin() As Integer
            Get
                Return CType(Me.GetValue("Pin"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Pin") = value
            End Set
        End Property
    End Class
End Class
