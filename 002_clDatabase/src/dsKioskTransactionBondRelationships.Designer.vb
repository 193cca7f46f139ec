Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet of the KioskTransactionBondRelationships table, in the plain form of a DataSet designer file (the
'''columns follow the table's adapter and SQL). The shared parts are in TypedDataSets.vb.
'''</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class dsKioskTransactionBondRelationships
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New
        Me.DataSetName = "dsKioskTransactionBondRelationships"
        Me.Tables.Add(New KioskTransactionBondRelationshipsDataTable())
    End Sub

    Public ReadOnly Property KioskTransactionBondRelationships() As KioskTransactionBondRelationshipsDataTable
        Get
            Return CType(Me.Tables("KioskTransactionBondRelationships"), KioskTransactionBondRelationshipsDataTable)
        End Get
    End Property

    Partial Public Class KioskTransactionBondRelationshipsDataTable
        Inherits TypedDataTable(Of KioskTransactionBondRelationshipsRow)

        Public Sub New()
            MyBase.New("KioskTransactionBondRelationships")
            Me.AddColumn("KioskTransactionBondRelationhipID", GetType(Integer), AllowNull:=False, Identity:=True)
            Me.AddColumn("KioskTransactionID", GetType(Integer), AllowNull:=False)
            Me.AddColumn("BondTransactionID", GetType(Integer), AllowNull:=False)
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.Columns("KioskTransactionBondRelationhipID")}
        End Sub

        Public Function NewKioskTransactionBondRelationshipsRow() As KioskTransactionBondRelationshipsRow
            Return CType(Me.NewRow, KioskTransactionBondRelationshipsRow)
        End Function

        Public Sub AddKioskTransactionBondRelationshipsRow(ByVal row As KioskTransactionBondRelationshipsRow)
            Me.Rows.Add(row)
        End Sub
    End Class

    Partial Public Class KioskTransactionBondRelationshipsRow
        Inherits TypedDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property KioskTransactionBondRelationhipID() As Integer
            Get
                Return CType(Me.GetValue("KioskTransactionBondRelationhipID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("KioskTransactionBondRelationhipID") = value
            End Set
        End Property

        Public Property KioskTransactionID() As Integer
            Get
                Return CType(Me.GetValue("KioskTransactionID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("KioskTransactionID") = value
            End Set
        End Property

        Public Property BondTransactionID() As Integer
            Get
                Return CType(Me.GetValue("BondTransactionID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("BondTransactionID") = value
            End Set
        End Property
    End Class
End Class
