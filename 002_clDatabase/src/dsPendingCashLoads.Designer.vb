Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet of the PendingCashLoads table, in the plain form of a DataSet designer file (the
'''columns follow the table's adapter and SQL). The shared parts are in TypedDataSets.vb.
'''</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class dsPendingCashLoads
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New
        Me.DataSetName = "dsPendingCashLoads"
        Me.Tables.Add(New PendingCashLoadsDataTable())
    End Sub

    Public ReadOnly Property PendingCashLoads() As PendingCashLoadsDataTable
        Get
            Return CType(Me.Tables("PendingCashLoads"), PendingCashLoadsDataTable)
        End Get
    End Property

    Partial Public Class PendingCashLoadsDataTable
        Inherits TypedDataTable(Of PendingCashLoadsRow)

        Public Sub New()
            MyBase.New("PendingCashLoads")
            Me.AddColumn("PendingCashLoadID", GetType(Integer), AllowNull:=False, Identity:=True)
            Me.AddColumn("EntityID", GetType(Integer), AllowNull:=False)
            Me.AddColumn("Qty1", GetType(Short), AllowNull:=False)
            Me.AddColumn("Qty5", GetType(Short), AllowNull:=False)
            Me.AddColumn("Qty10", GetType(Short), AllowNull:=False)
            Me.AddColumn("Qty20", GetType(Short), AllowNull:=False)
            Me.AddColumn("Qty50", GetType(Short), AllowNull:=False)
            Me.AddColumn("Qty100", GetType(Short), AllowNull:=False)
            Me.AddColumn("Qty1Cent", GetType(Short), AllowNull:=False)
            Me.AddColumn("Qty5Cent", GetType(Short), AllowNull:=False)
            Me.AddColumn("Qty10Cent", GetType(Short), AllowNull:=False)
            Me.AddColumn("Qty25Cent", GetType(Short), AllowNull:=False)
            Me.AddColumn("Qty100Cent", GetType(Short), AllowNull:=False)
            Me.AddColumn("StationID", GetType(Integer), AllowNull:=False)
            Me.AddColumn("CashDrawerID", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("Qty50Cent", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("Qty2", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("AddDate", GetType(Date), AllowNull:=False)
            Me.AddColumn("Processed", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("ItemGuid", GetType(String), AllowNull:=False, MaxLength:=36)
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.Columns("PendingCashLoadID")}
        End Sub

        Public Function NewPendingCashLoadsRow() As PendingCashLoadsRow
            Return CType(Me.NewRow, PendingCashLoadsRow)
        End Function

        Public Sub AddPendingCashLoadsRow(ByVal row As PendingCashLoadsRow)
            Me.Rows.Add(row)
        End Sub
    End Class

    Partial Public Class PendingCashLoadsRow
        Inherits TypedDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property PendingCashLoadID() As Integer
            Get
                Return CType(Me.GetValue("PendingCashLoadID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("PendingCashLoadID") = value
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

        Public Property Qty1() As Short
            Get
                Return CType(Me.GetValue("Qty1"), Short)
            End Get
            Set(ByVal value As Short)
                Me("Qty1") = value
            End Set
        End Property

        Public Property Qty5() As Short
            Get
                Return CType(Me.GetValue("Qty5"), Short)
            End Get
            Set(ByVal value As Short)
                Me("Qty5") = value
            End Set
        End Property

        Public Property Qty10() As Short
            Get
                Return CType(Me.GetValue("Qty10"), Short)
            End Get
            Set(ByVal value As Short)
                Me("Qty10") = value
            End Set
        End Property

        Public Property Qty20() As Short
            Get
                Return CType(Me.GetValue("Qty20"), Short)
            End Get
            Set(ByVal value As Short)
                Me("Qty20") = value
            End Set
        End Property

        Public Property Qty50() As Short
            Get
                Return CType(Me.GetValue("Qty50"), Short)
            End Get
            Set(ByVal value As Short)
                Me("Qty50") = value
            End Set
        End Property

        Public Property Qty100() As Short
            Get
                Return CType(Me.GetValue("Qty100"), Short)
            End Get
            Set(ByVal value As Short)
                Me("Qty100") = value
            End Set
        End Property

        Public Property Qty1Cent() As Short
            Get
                Return CType(Me.GetValue("Qty1Cent"), Short)
            End Get
            Set(ByVal value As Short)
                Me("Qty1Cent") = value
            End Set
        End Property

        Public Property Qty5Cent() As Short
            Get
                Return CType(Me.GetValue("Qty5Cent"), Short)
            End Get
            Set(ByVal value As Short)
                Me("Qty5Cent") = value
            End Set
        End Property

        Public Property Qty10Cent() As Short
            Get
                Return CType(Me.GetValue("Qty10Cent"), Short)
            End Get
            Set(ByVal value As Short)
                Me("Qty10Cent") = value
            End Set
        End Property

        Public Property Qty25Cent() As Short
            Get
                Return CType(Me.GetValue("Qty25Cent"), Short)
            End Get
            Set(ByVal value As Short)
                Me("Qty25Cent") = value
            End Set
        End Property

        Public Property Qty100Cent() As Short
            Get
                Return CType(Me.GetValue("Qty100Cent"), Short)
            End Get
            Set(ByVal value As Short)
                Me("Qty100Cent") = value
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

        Public Property CashDrawerID() As Integer
            Get
                Return CType(Me.GetValue("CashDrawerID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("CashDrawerID") = value
            End Set
        End Property

        Public Property Qty50Cent() As Integer
            Get
                Return CType(Me.GetValue("Qty50Cent"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Qty50Cent") = value
            End Set
        End Property

        Public Property Qty2() As Integer
            Get
                Return CType(Me.GetValue("Qty2"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Qty2") = value
            End Set
        End Property

        Public Property AddDate() As Date
            Get
                Return CType(Me.GetValue("AddDate"), Date)
            End Get
            Set(ByVal value As Date)
                Me("AddDate") = value
            End Set
        End Property

        Public Property Processed() As Boolean
            Get
                Return CType(Me.GetValue("Processed"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("Processed") = value
            End Set
        End Property

        Public Property ItemGuid() As String
            Get
                Return CType(Me.GetValue("ItemGuid"), String)
            End Get
            Set(ByVal value As String)
                Me("ItemGuid") = value
            End Set
        End Property
    End Class
End Class
