Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet of the KioskTransactions table, in the plain form of a DataSet designer file (the
'''columns follow the table's adapter and SQL). The shared parts are in TypedDataSets.vb.
'''</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class dsKioskTransactions
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New
        Me.DataSetName = "dsKioskTransactions"
        Me.Tables.Add(New KioskTransactionsDataTable())
    End Sub

    Public ReadOnly Property KioskTransactions() As KioskTransactionsDataTable
        Get
            Return CType(Me.Tables("KioskTransactions"), KioskTransactionsDataTable)
        End Get
    End Property

    Partial Public Class KioskTransactionsDataTable
        Inherits TypedDataTable(Of KioskTransactionsRow)

        Public Sub New()
            MyBase.New("KioskTransactions")
            Me.AddColumn("KioskTransactionID", GetType(Integer), AllowNull:=False, Identity:=True)
            Me.AddColumn("ReceiptNumber", GetType(String), AllowNull:=False, MaxLength:=50)
            Me.AddColumn("TransactionType", GetType(Integer), AllowNull:=False)
            Me.AddColumn("Amount", GetType(Integer), AllowNull:=False)
            Me.AddColumn("FeeAmount", GetType(Integer), AllowNull:=False)
            Me.AddColumn("QtyCredit", GetType(Integer), AllowNull:=False)
            Me.AddColumn("Qty1", GetType(Integer), AllowNull:=False)
            Me.AddColumn("Qty5", GetType(Integer), AllowNull:=False)
            Me.AddColumn("Qty10", GetType(Integer), AllowNull:=False)
            Me.AddColumn("Qty20", GetType(Integer), AllowNull:=False)
            Me.AddColumn("Qty50", GetType(Integer), AllowNull:=False)
            Me.AddColumn("Qty100", GetType(Integer), AllowNull:=False)
            Me.AddColumn("DatePosted", GetType(Date), AllowNull:=False)
            Me.AddColumn("Comment", GetType(String), AllowNull:=False, MaxLength:=255)
            Me.AddColumn("Depositor", GetType(String), AllowNull:=False, MaxLength:=100)
            Me.AddColumn("CCNumber", GetType(Byte()), AllowNull:=False)
            Me.AddColumn("CCAuthorization", GetType(String), AllowNull:=False, MaxLength:=50)
            Me.AddColumn("CCLocation", GetType(String), AllowNull:=False, MaxLength:=50)
            Me.AddColumn("CCTransactionID", GetType(String), AllowNull:=False, MaxLength:=50)
            Me.AddColumn("CCExpiration", GetType(Byte()), AllowNull:=False)
            Me.AddColumn("EntityID", GetType(Integer), AllowNull:=False)
            Me.AddColumn("GiftCardNumber", GetType(String), AllowNull:=False, MaxLength:=50)
            Me.AddColumn("ATMCode", GetType(String), AllowNull:=False, MaxLength:=25)
            Me.AddColumn("IsPosted", GetType(Boolean), AllowNull:=False)
            Me.AddColumn("IsComplete", GetType(Boolean), AllowNull:=False)
            Me.AddColumn("Timestamp", GetType(Byte()))
            Me.AddColumn("GUID", GetType(String), AllowNull:=False, MaxLength:=36, DefaultValue:="")
            Me.AddColumn("OtherFee", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("IsExported", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("PhoneAccount", GetType(String), AllowNull:=False, MaxLength:=50, DefaultValue:="")
            Me.AddColumn("DepositorFirstName", GetType(String), AllowNull:=False, MaxLength:=50, DefaultValue:="")
            Me.AddColumn("DepositorLastName", GetType(String), AllowNull:=False, MaxLength:=50, DefaultValue:="")
            Me.AddColumn("Address", GetType(String), AllowNull:=False, MaxLength:=50, DefaultValue:="")
            Me.AddColumn("Address2", GetType(String), AllowNull:=False, MaxLength:=50, DefaultValue:="")
            Me.AddColumn("City", GetType(String), AllowNull:=False, MaxLength:=50, DefaultValue:="")
            Me.AddColumn("State", GetType(String), AllowNull:=False, MaxLength:=20, DefaultValue:="")
            Me.AddColumn("ZIP", GetType(String), AllowNull:=False, MaxLength:=10, DefaultValue:="")
            Me.AddColumn("LastExportError", GetType(String), AllowNull:=False, MaxLength:=500, DefaultValue:="")
            Me.AddColumn("PhoneProviderID", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("DepositorPhone", GetType(String), AllowNull:=False, MaxLength:=25, DefaultValue:="")
            Me.AddColumn("DLNumber", GetType(String), MaxLength:=50)
            Me.AddColumn("DepositorDOB", GetType(Date))
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.Columns("KioskTransactionID")}
        End Sub

        Public Function NewKioskTransactionsRow() As KioskTransactionsRow
            Return CType(Me.NewRow, KioskTransactionsRow)
        End Function

        Public Sub AddKioskTransactionsRow(ByVal row As KioskTransactionsRow)
            Me.Rows.Add(row)
        End Sub
    End Class

    Partial Public Class KioskTransactionsRow
        Inherits TypedDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property KioskTransactionID() As Integer
            Get
                Return CType(Me.GetValue("KioskTransactionID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("KioskTransactionID") = value
            End Set
        End Property

        Public Property ReceiptNumber() As String
            Get
                Return CType(Me.GetValue("ReceiptNumber"), String)
            End Get
            Set(ByVal value As String)
                Me("ReceiptNumber") = value
            End Set
        End Property

        Public Property TransactionType() As Integer
            Get
                Return CType(Me.GetValue("TransactionType"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("TransactionType") = value
            End Set
        End Property

        Public Property Amount() As Integer
            Get
                Return CType(Me.GetValue("Amount"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Amount") = value
            End Set
        End Property

        Public Property FeeAmount() As Integer
            Get
                Return CType(Me.GetValue("FeeAmount"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("FeeAmount") = value
            End Set
        End Property

        Public Property QtyCredit() As Integer
            Get
                Return CType(Me.GetValue("QtyCredit"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("QtyCredit") = value
            End Set
        End Property

        Public Property Qty1() As Integer
            Get
                Return CType(Me.GetValue("Qty1"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Qty1") = value
            End Set
        End Property

        Public Property Qty5() As Integer
            Get
                Return CType(Me.GetValue("Qty5"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Qty5") = value
            End Set
        End Property

        Public Property Qty10() As Integer
            Get
                Return CType(Me.GetValue("Qty10"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Qty10") = value
            End Set
        End Property

        Public Property Qty20() As Integer
            Get
                Return CType(Me.GetValue("Qty20"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Qty20") = value
            End Set
        End Property

        Public Property Qty50() As Integer
            Get
                Return CType(Me.GetValue("Qty50"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Qty50") = value
            End Set
        End Property

        Public Property Qty100() As Integer
            Get
                Return CType(Me.GetValue("Qty100"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Qty100") = value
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

        Public Property Comment() As String
            Get
                Return CType(Me.GetValue("Comment"), String)
            End Get
            Set(ByVal value As String)
                Me("Comment") = value
            End Set
        End Property

        Public Property Depositor() As String
            Get
                Return CType(Me.GetValue("Depositor"), String)
            End Get
            Set(ByVal value As String)
                Me("Depositor") = value
            End Set
        End Property

        Public Property CCNumber() As Byte()
            Get
                Return CType(Me.GetValue("CCNumber"), Byte())
            End Get
            Set(ByVal value As Byte())
                Me("CCNumber") = value
            End Set
        End Property

        Public Property CCAuthorization() As String
            Get
                Return CType(Me.GetValue("CCAuthorization"), String)
            End Get
            Set(ByVal value As String)
                Me("CCAuthorization") = value
            End Set
        End Property

        Public Property CCLocation() As String
            Get
                Return CType(Me.GetValue("CCLocation"), String)
            End Get
            Set(ByVal value As String)
                Me("CCLocation") = value
            End Set
        End Property

        Public Property CCTransactionID() As String
            Get
                Return CType(Me.GetValue("CCTransactionID"), String)
            End Get
            Set(ByVal value As String)
                Me("CCTransactionID") = value
            End Set
        End Property

        Public Property CCExpiration() As Byte()
            Get
                Return CType(Me.GetValue("CCExpiration"), Byte())
            End Get
            Set(ByVal value As Byte())
                Me("CCExpiration") = value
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

        Public Property GiftCardNumber() As String
            Get
                Return CType(Me.GetValue("GiftCardNumber"), String)
            End Get
            Set(ByVal value As String)
                Me("GiftCardNumber") = value
            End Set
        End Property

        Public Property ATMCode() As String
            Get
                Return CType(Me.GetValue("ATMCode"), String)
            End Get
            Set(ByVal value As String)
                Me("ATMCode") = value
            End Set
        End Property

        Public Property IsPosted() As Boolean
            Get
                Return CType(Me.GetValue("IsPosted"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IsPosted") = value
            End Set
        End Property

        Public Property IsComplete() As Boolean
            Get
                Return CType(Me.GetValue("IsComplete"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IsComplete") = value
            End Set
        End Property

        Public Property GUID() As String
            Get
                Return CType(Me.GetValue("GUID"), String)
            End Get
            Set(ByVal value As String)
                Me("GUID") = value
            End Set
        End Property

        Public Property OtherFee() As Integer
            Get
                Return CType(Me.GetValue("OtherFee"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("OtherFee") = value
            End Set
        End Property

        Public Property IsExported() As Boolean
            Get
                Return CType(Me.GetValue("IsExported"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IsExported") = value
            End Set
        End Property

        Public Property PhoneAccount() As String
            Get
                Return CType(Me.GetValue("PhoneAccount"), String)
            End Get
            Set(ByVal value As String)
                Me("PhoneAccount") = value
            End Set
        End Property

        Public Property DepositorFirstName() As String
            Get
                Return CType(Me.GetValue("DepositorFirstName"), String)
            End Get
            Set(ByVal value As String)
                Me("DepositorFirstName") = value
            End Set
        End Property

        Public Property DepositorLastName() As String
            Get
                Return CType(Me.GetValue("DepositorLastName"), String)
            End Get
            Set(ByVal value As String)
                Me("DepositorLastName") = value
            End Set
        End Property

        Public Property Address() As String
            Get
                Return CType(Me.GetValue("Address"), String)
            End Get
            Set(ByVal value As String)
                Me("Address") = value
            End Set
        End Property

        Public Property Address2() As String
            Get
                Return CType(Me.GetValue("Address2"), String)
            End Get
            Set(ByVal value As String)
                Me("Address2") = value
            End Set
        End Property

        Public Property City() As String
            Get
                Return CType(Me.GetValue("City"), String)
            End Get
            Set(ByVal value As String)
                Me("City") = value
            End Set
        End Property

        Public Property State() As String
            Get
                Return CType(Me.GetValue("State"), String)
            End Get
            Set(ByVal value As String)
                Me("State") = value
            End Set
        End Property

        Public Property ZIP() As String
            Get
                Return CType(Me.GetValue("ZIP"), String)
            End Get
            Set(ByVal value As String)
                Me("ZIP") = value
            End Set
        End Property

        Public Property LastExportError() As String
            Get
                Return CType(Me.GetValue("LastExportError"), String)
            End Get
            Set(ByVal value As String)
                Me("LastExportError") = value
            End Set
        End Property

        Public Property PhoneProviderID() As Integer
            Get
                Return CType(Me.GetValue("PhoneProviderID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("PhoneProviderID") = value
            End Set
        End Property

        Public Property DepositorPhone() As String
            Get
                Return CType(Me.GetValue("DepositorPhone"), String)
            End Get
            Set(ByVal value As String)
                Me("DepositorPhone") = value
            End Set
        End Property

        Public Property DLNumber() As String
            Get
                Return CType(Me.GetValue("DLNumber"), String)
            End Get
            Set(ByVal value As String)
                Me("DLNumber") = value
            End Set
        End Property

        Public Property DepositorDOB() As Date
            Get
                Return CType(Me.GetValue("DepositorDOB"), Date)
            End Get
            Set(ByVal value As Date)
                Me("DepositorDOB") = value
            End Set
        End Property
    End Class
End Class
