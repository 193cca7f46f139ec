Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet of the TransactionDupeProtections table, in the plain form of a DataSet designer file (the
'''columns follow the table's adapter and SQL). The shared parts are in TypedDataSets.vb.
'''</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class dsTransactionDupeProtections
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New
        Me.DataSetName = "dsTransactionDupeProtections"
        Me.Tables.Add(New TransactionDupeProtectionsDataTable())
    End Sub

    Public ReadOnly Property TransactionDupeProtections() As TransactionDupeProtectionsDataTable
        Get
            Return CType(Me.Tables("TransactionDupeProtections"), TransactionDupeProtectionsDataTable)
        End Get
    End Property

    Partial Public Class TransactionDupeProtectionsDataTable
        Inherits TypedDataTable(Of TransactionDupeProtectionsRow)

        Public Sub New()
            MyBase.New("TransactionDupeProtections")
            Me.AddColumn("TransactionDupeProtectionID", GetType(Integer), AllowNull:=False, Identity:=True)
            Me.AddColumn("EntityID", GetType(Integer), AllowNull:=False)
            Me.AddColumn("SecEntityID", GetType(Integer), AllowNull:=False)
            Me.AddColumn("ThirdEntityID", GetType(Integer), AllowNull:=False)
            Me.AddColumn("RowVersion", GetType(Byte()))
            Me.AddColumn("TransType", GetType(Integer), AllowNull:=False)
            Me.AddColumn("TransSubType", GetType(Integer), AllowNull:=False)
            Me.AddColumn("StepStatus", GetType(Integer), AllowNull:=False)
            Me.AddColumn("LastUpdated", GetType(Date), AllowNull:=False)
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.Columns("TransactionDupeProtectionID")}
        End Sub

        Public Function NewTransactionDupeProtectionsRow() As TransactionDupeProtectionsRow
            Return CType(Me.NewRow, TransactionDupeProtectionsRow)
        End Function

        Public Sub AddTransactionDupeProtectionsRow(ByVal row As TransactionDupeProtectionsRow)
            Me.Rows.Add(row)
        End Sub
    End Class

    Partial Public Class TransactionDupeProtectionsRow
        Inherits TypedDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property TransactionDupeProtectionID() As Integer
            Get
                Return CType(Me.GetValue("TransactionDupeProtectionID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("TransactionDupeProtectionID") = value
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

        Public Property SecEntityID() As Integer
            Get
                Return CType(Me.GetValue("SecEntityID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("SecEntityID") = value
            End Set
        End Property

        Public Property ThirdEntityID() As Integer
            Get
                Return CType(Me.GetValue("ThirdEntityID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("ThirdEntityID") = value
            End Set
        End Property

        Public Property RowVersion() As Byte()
            Get
                Return CType(Me.GetValue("RowVersion"), Byte())
            End Get
            Set(ByVal value As Byte())
                Me("RowVersion") = value
            End Set
        End Property

        Public Property TransType() As Integer
            Get
                Return CType(Me.GetValue("TransType"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("TransType") = value
            End Set
        End Property

        Public Property TransSubType() As Integer
            Get
                Return CType(Me.GetValue("TransSubType"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("TransSubType") = value
            End Set
        End Property

        Public Property StepStatus() As Integer
            Get
                Return CType(Me.GetValue("StepStatus"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("StepStatus") = value
            End Set
        End Property

        Public Property LastUpdated() As Date
            Get
                Return CType(Me.GetValue("LastUpdated"), Date)
            End Get
            Set(ByVal value As Date)
                Me("LastUpdated") = value
            End Set
        End Property
    End Class
End Class
