Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet of the AutoTransactions table, in the plain form of a DataSet designer file (the
'''columns follow the table's adapter and SQL). The shared parts are in TypedDataSets.vb.
'''</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class dsAutoTransactions
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New
        Me.DataSetName = "dsAutoTransactions"
        Me.Tables.Add(New AutoTransactionsDataTable())
    End Sub

    Public ReadOnly Property AutoTransactions() As AutoTransactionsDataTable
        Get
            Return CType(Me.Tables("AutoTransactions"), AutoTransactionsDataTable)
        End Get
    End Property

    Partial Public Class AutoTransactionsDataTable
        Inherits TypedDataTable(Of AutoTransactionsRow)

        Public Sub New()
            MyBase.New("AutoTransactions")
            Me.AddColumn("AutoTransactionID", GetType(Integer), AllowNull:=False, Identity:=True)
            Me.AddColumn("EntityID", GetType(Integer), AllowNull:=False)
            Me.AddColumn("Amount", GetType(Integer), AllowNull:=False)
            Me.AddColumn("IsActive", GetType(Boolean), AllowNull:=False)
            Me.AddColumn("DateAssigned", GetType(Date), AllowNull:=False)
            Me.AddColumn("DateStart", GetType(Date), AllowNull:=False)
            Me.AddColumn("DateEnd", GetType(Date), AllowNull:=False)
            Me.AddColumn("DateLastApplied", GetType(Date), AllowNull:=False)
            Me.AddColumn("Type", GetType(Integer), AllowNull:=False)
            Me.AddColumn("PeriodType", GetType(Integer), AllowNull:=False)
            Me.AddColumn("WeekStart", GetType(Integer), AllowNull:=False)
            Me.AddColumn("Comment", GetType(String), AllowNull:=False, MaxLength:=2000)
            Me.AddColumn("UserID", GetType(Integer), AllowNull:=False)
            Me.AddColumn("LastUpdateUserID", GetType(Integer), AllowNull:=False)
            Me.AddColumn("IsProrated", GetType(Boolean), AllowNull:=False, DefaultValue:=True)
            Me.AddColumn("SecEntityID", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("DateNextDue", GetType(Date), AllowNull:=False)
            Me.AddColumn("FacilityID", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("IsRefunded", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("TagID", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("DateDisabled", GetType(Date), AllowNull:=False)
            Me.AddColumn("TotalAmount", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("ProcessingMethod", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("RestrictionID", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("PeriodLength", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("CollectionAmountThreshold", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("FixedRateDays", GetType(Byte), AllowNull:=False, DefaultValue:=0)
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.Columns("AutoTransactionID")}
        End Sub

        Public Function NewAutoTransactionsRow() As AutoTransactionsRow
            Return CType(Me.NewRow, AutoTransactionsRow)
        End Function

        Public Sub AddAutoTransactionsRow(ByVal row As AutoTransactionsRow)
            Me.Rows.Add(row)
        End Sub
    End Class

    Partial Public Class AutoTransactionsRow
        Inherits TypedDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property AutoTransactionID() As Integer
            Get
                Return CType(Me.GetValue("AutoTransactionID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("AutoTransactionID") = value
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

        Public Property Amount() As Integer
            Get
                Return CType(Me.GetValue("Amount"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Amount") = value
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

        Public Property DateAssigned() As Date
            Get
                Return CType(Me.GetValue("DateAssigned"), Date)
            End Get
            Set(ByVal value As Date)
                Me("DateAssigned") = value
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

        Public Property DateLastApplied() As Date
            Get
                Return CType(Me.GetValue("DateLastApplied"), Date)
            End Get
            Set(ByVal value As Date)
                Me("DateLastApplied") = value
            End Set
        End Property

        Public Property Type() As Integer
            Get
                Return CType(Me.GetValue("Type"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Type") = value
            End Set
        End Property

        Public Property PeriodType() As Integer
            Get
                Return CType(Me.GetValue("PeriodType"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("PeriodType") = value
            End Set
        End Property

        Public Property WeekStart() As Integer
            Get
                Return CType(Me.GetValue("WeekStart"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("WeekStart") = value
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

        Public Property UserID() As Integer
            Get
                Return CType(Me.GetValue("UserID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("UserID") = value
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

        Public Property IsProrated() As Boolean
            Get
                Return CType(Me.GetValue("IsProrated"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IsProrated") = value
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

        Public Property DateNextDue() As Date
            Get
                Return CType(Me.GetValue("DateNextDue"), Date)
            End Get
            Set(ByVal value As Date)
                Me("DateNextDue") = value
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

        Public Property IsRefunded() As Boolean
            Get
                Return CType(Me.GetValue("IsRefunded"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IsRefunded") = value
            End Set
        End Property

        Public Property TagID() As Integer
            Get
                Return CType(Me.GetValue("TagID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("TagID") = value
            End Set
        End Property

        Public Property DateDisabled() As Date
            Get
                Return CType(Me.GetValue("DateDisabled"), Date)
            End Get
            Set(ByVal value As Date)
                Me("DateDisabled") = value
            End Set
        End Property

        Public Property TotalAmount() As Integer
            Get
                Return CType(Me.GetValue("TotalAmount"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("TotalAmount") = value
            End Set
        End Property

        Public Property ProcessingMethod() As Integer
            Get
                Return CType(Me.GetValue("ProcessingMethod"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("ProcessingMethod") = value
            End Set
        End Property

        Public Property RestrictionID() As Integer
            Get
                Return CType(Me.GetValue("RestrictionID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("RestrictionID") = value
            End Set
        End Property

        Public Property PeriodLength() As Integer
            Get
                Return CType(Me.GetValue("PeriodLength"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("PeriodLength") = value
            End Set
        End Property

        Public Property CollectionAmountThreshold() As Integer
            Get
                Return CType(Me.GetValue("CollectionAmountThreshold"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("CollectionAmountThreshold") = value
            End Set
        End Property

        Public Property FixedRateDays() As Byte
            Get
                Return CType(Me.GetValue("FixedRateDays"), Byte)
            End Get
            Set(ByVal value As Byte)
                Me("FixedRateDays") = value
            End Set
        End Property
    End Class
End Class
