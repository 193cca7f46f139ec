Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet of the CustomerEntities table, in the plain form of a DataSet designer file (the
'''columns follow the table's adapter and SQL). The shared parts are in TypedDataSets.vb.
'''</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class dsCustomerEntities
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New
        Me.DataSetName = "dsCustomerEntities"
        Me.Tables.Add(New CustomerEntitiesDataTable())
    End Sub

    Public ReadOnly Property CustomerEntities() As CustomerEntitiesDataTable
        Get
            Return CType(Me.Tables("CustomerEntities"), CustomerEntitiesDataTable)
        End Get
    End Property

    Partial Public Class CustomerEntitiesDataTable
        Inherits TypedDataTable(Of CustomerEntitiesRow)

        Public Sub New()
            MyBase.New("CustomerEntities")
            Me.AddColumn("CustomerEntityID", GetType(Integer), AllowNull:=False, Identity:=True)
            Me.AddColumn("CustomerSiteID", GetType(Integer), AllowNull:=False)
            Me.AddColumn("TransactionID", GetType(Integer), AllowNull:=False)
            Me.AddColumn("SSN", GetType(Long), AllowNull:=False)
            Me.AddColumn("SSNString", GetType(String), AllowNull:=False, MaxLength:=20)
            Me.AddColumn("BookingID", GetType(Long), AllowNull:=False)
            Me.AddColumn("BookingIDString", GetType(String), AllowNull:=False, MaxLength:=20)
            Me.AddColumn("FirstName", GetType(String), AllowNull:=False, MaxLength:=50)
            Me.AddColumn("MiddleName", GetType(String), AllowNull:=False, MaxLength:=50)
            Me.AddColumn("LastName", GetType(String), AllowNull:=False, MaxLength:=50)
            Me.AddColumn("SurName", GetType(String), AllowNull:=False, MaxLength:=50)
            Me.AddColumn("Location1", GetType(String), AllowNull:=False, MaxLength:=100)
            Me.AddColumn("Location2", GetType(String), AllowNull:=False, MaxLength:=100)
            Me.AddColumn("Location3", GetType(String), AllowNull:=False, MaxLength:=100)
            Me.AddColumn("Location4", GetType(String), AllowNull:=False, MaxLength:=100)
            Me.AddColumn("BalanceAfter", GetType(Integer), AllowNull:=False)
            Me.AddColumn("SoundexLastName", GetType(String), AllowNull:=False, MaxLength:=10)
            Me.AddColumn("SSNPrefix", GetType(String), AllowNull:=False, MaxLength:=20, DefaultValue:="")
            Me.AddColumn("ForeignTaxAmount", GetType(Decimal))
            Me.AddColumn("ForeignReceiptNumber", GetType(String), AllowNull:=False, MaxLength:=15)
            Me.AddColumn("UserID", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("IsVerified", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("BoxCode", GetType(String), AllowNull:=False, MaxLength:=50, DefaultValue:="")
            Me.AddColumn("PickerID", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("DatePicked", GetType(Date), AllowNull:=False)
            Me.AddColumn("DateVerified", GetType(Date), AllowNull:=False)
            Me.AddColumn("StartOverUserID", GetType(String), AllowNull:=False, MaxLength:=20, DefaultValue:="")
            Me.AddColumn("PostingID", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.Columns("CustomerEntityID")}
        End Sub

        Public Function NewCustomerEntitiesRow() As CustomerEntitiesRow
            Return CType(Me.NewRow, CustomerEntitiesRow)
        End Function

        Public Sub AddCustomerEntitiesRow(ByVal row As CustomerEntitiesRow)
            Me.Rows.Add(row)
        End Sub
    End Class

    Partial Public Class CustomerEntitiesRow
        Inherits TypedDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property CustomerEntityID() As Integer
            Get
                Return CType(Me.GetValue("CustomerEntityID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("CustomerEntityID") = value
            End Set
        End Property

        Public Property CustomerSiteID() As Integer
            Get
                Return CType(Me.GetValue("CustomerSiteID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("CustomerSiteID") = value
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

        Public Property SSN() As Long
            Get
                Return CType(Me.GetValue("SSN"), Long)
            End Get
            Set(ByVal value As Long)
                Me("SSN") = value
            End Set
        End Property

        Public Property SSNString() As String
            Get
                Return CType(Me.GetValue("SSNString"), String)
            End Get
            Set(ByVal value As String)
                Me("SSNString") = value
            End Set
        End Property

        Public Property BookingID() As Long
            Get
                Return CType(Me.GetValue("BookingID"), Long)
            End Get
            Set(ByVal value As Long)
                Me("BookingID") = value
            End Set
        End Property

        Public Property BookingIDString() As String
            Get
                Return CType(Me.GetValue("BookingIDString"), String)
            End Get
            Set(ByVal value As String)
                Me("BookingIDString") = value
            End Set
        End Property

        Public Property FirstName() As String
            Get
                Return CType(Me.GetValue("FirstName"), String)
            End Get
            Set(ByVal value As String)
                Me("FirstName") = value
            End Set
        End Property

        Public Property MiddleName() As String
            Get
                Return CType(Me.GetValue("MiddleName"), String)
            End Get
            Set(ByVal value As String)
                Me("MiddleName") = value
            End Set
        End Property

        Public Property LastName() As String
            Get
                Return CType(Me.GetValue("LastName"), String)
            End Get
            Set(ByVal value As String)
                Me("LastName") = value
            End Set
        End Property

        Public Property SurName() As String
            Get
                Return CType(Me.GetValue("SurName"), String)
            End Get
            Set(ByVal value As String)
                Me("SurName") = value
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

        Public Property BalanceAfter() As Integer
            Get
                Return CType(Me.GetValue("BalanceAfter"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("BalanceAfter") = value
            End Set
        End Property

        Public Property SoundexLastName() As String
            Get
                Return CType(Me.GetValue("SoundexLastName"), String)
            End Get
            Set(ByVal value As String)
                Me("SoundexLastName") = value
            End Set
        End Property

        Public Property SSNPrefix() As String
            Get
                Return CType(Me.GetValue("SSNPrefix"), String)
            End Get
            Set(ByVal value As String)
                Me("SSNPrefix") = value
            End Set
        End Property

        Public Property ForeignTaxAmount() As Decimal
            Get
                Return CType(Me.GetValue("ForeignTaxAmount"), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me("ForeignTaxAmount") = value
            End Set
        End Property

        Public Property ForeignReceiptNumber() As String
            Get
                Return CType(Me.GetValue("ForeignReceiptNumber"), String)
            End Get
            Set(ByVal value As String)
                Me("ForeignReceiptNumber") = value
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

        Public Property IsVerified() As Boolean
            Get
                Return CType(Me.GetValue("IsVerified"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IsVerified") = value
            End Set
        End Property

        Public Property BoxCode() As String
            Get
                Return CType(Me.GetValue("BoxCode"), String)
            End Get
            Set(ByVal value As String)
                Me("BoxCode") = value
            End Set
        End Property

        Public Property PickerID() As Integer
            Get
                Return CType(Me.GetValue("PickerID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("PickerID") = value
            End Set
        End Property

        Public Property DatePicked() As Date
            Get
                Return CType(Me.GetValue("DatePicked"), Date)
            End Get
            Set(ByVal value As Date)
                Me("DatePicked") = value
            End Set
        End Property

        Public Property DateVerified() As Date
            Get
                Return CType(Me.GetValue("DateVerified"), Date)
            End Get
            Set(ByVal value As Date)
                Me("DateVerified") = value
            End Set
        End Property

        Public Property StartOverUserID() As String
            Get
                Return CType(Me.GetValue("StartOverUserID"), String)
            End Get
            Set(ByVal value As String)
                Me("StartOverUserID") = value
            End Set
        End Property

        Public Property PostingID() As Integer
            Get
                Return CType(Me.GetValue("PostingID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("PostingID") = value
            End Set
        End Property
    End Class
End Class
