Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet of the PriceLists table, in the plain form of a DataSet designer file (the
'''columns follow the table's adapter and SQL). The shared parts are in TypedDataSets.vb.
'''</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class dsPricelists
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New
        Me.DataSetName = "dsPricelists"
        Me.Tables.Add(New PriceListsDataTable())
    End Sub

    Public ReadOnly Property PriceLists() As PriceListsDataTable
        Get
            Return CType(Me.Tables("PriceLists"), PriceListsDataTable)
        End Get
    End Property

    Partial Public Class PriceListsDataTable
        Inherits TypedDataTable(Of PriceListsRow)

        Public Sub New()
            MyBase.New("PriceLists")
            Me.AddColumn("PriceListID", GetType(Integer), AllowNull:=False, Identity:=True)
            Me.AddColumn("Name", GetType(String), AllowNull:=False, MaxLength:=500)
            Me.AddColumn("DateLastUpdated", GetType(Date), AllowNull:=False)
            Me.AddColumn("LastUpdateUserID", GetType(Integer), AllowNull:=False)
            Me.AddColumn("MarkupMethod", GetType(Integer), AllowNull:=False)
            Me.AddColumn("IsActive", GetType(Boolean), AllowNull:=False)
            Me.AddColumn("TaxRateDefault", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("AllowedUserID", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("WarehousePricelistID", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("SeparateExemptions", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.Columns("PriceListID")}
        End Sub

        Public Function NewPriceListsRow() As PriceListsRow
            Return CType(Me.NewRow, PriceListsRow)
        End Function

        Public Sub AddPriceListsRow(ByVal row As PriceListsRow)
            Me.Rows.Add(row)
        End Sub

        Public Function FindByPriceListID(ByVal PriceListID As Integer) As PriceListsRow
            Return CType(Me.Rows.Find(New Object() {PriceListID}), PriceListsRow)
        End Function
    End Class

    Partial Public Class PriceListsRow
        Inherits TypedDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property PriceListID() As Integer
            Get
                Return CType(Me.GetValue("PriceListID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("PriceListID") = value
            End Set
        End Property

        Public Property Name() As String
            Get
                Return CType(Me.GetValue("Name"), String)
            End Get
            Set(ByVal value As String)
                Me("Name") = value
            End Set
        End Property

        Public Property DateLastUpdated() As Date
            Get
                Return CType(Me.GetValue("DateLastUpdated"), Date)
            End Get
            Set(ByVal value As Date)
                Me("DateLastUpdated") = value
            End Set
        End Property

        Public Property LastUpdateUserID() As Integer
            Get
                Return CType(Me.GetValue("LastUpdateUserID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("LastUpdateUserID") = value
            End Set
        End Property

        Public Property MarkupMethod() As Integer
            Get
                Return CType(Me.GetValue("MarkupMethod"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("MarkupMethod") = value
            End Set
        End Property

        Public Property IsActive() As Boolean
            Get
                Return CType(Me.GetValue("IsActive"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IsActive") = value
            End Set
        End Property

        Public Property TaxRateDefault() As Integer
            Get
                Return CType(Me.GetValue("TaxRateDefault"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("TaxRateDefault") = value
            End Set
        End Property

        Public Property AllowedUserID() As Integer
            Get
                Return CType(Me.GetValue("AllowedUserID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("AllowedUserID") = value
            End Set
        End Property

        Public Property WarehousePricelistID() As Integer
            Get
                Return CType(Me.GetValue("WarehousePricelistID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("WarehousePricelistID") = value
            End Set
        End Property

        Public Property SeparateExemptions() As Boolean
            Get
                Return CType(Me.GetValue("SeparateExemptions"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("SeparateExemptions") = value
            End Set
        End Property
    End Class
End Class
