Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet of the PayrollDetails table, in the plain form of a DataSet designer file (the
'''columns follow the table's adapter and SQL). The shared parts are in TypedDataSets.vb.
'''</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class dsPayrollDetails
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New
        Me.DataSetName = "dsPayrollDetails"
        Me.Tables.Add(New PayrollDetailsDataTable())
    End Sub

    Public ReadOnly Property PayrollDetails() As PayrollDetailsDataTable
        Get
            Return CType(Me.Tables("PayrollDetails"), PayrollDetailsDataTable)
        End Get
    End Property

    Partial Public Class PayrollDetailsDataTable
        Inherits TypedDataTable(Of PayrollDetailsRow)

        Public Sub New()
            MyBase.New("PayrollDetails")
            Me.AddColumn("PayrollDetailID", GetType(Integer), AllowNull:=False, Identity:=True)
            Me.AddColumn("TransactionID", GetType(Integer), AllowNull:=False)
            Me.AddColumn("PayPeriodStartDate", GetType(Date), AllowNull:=False)
            Me.AddColumn("PayPeriodEndDate", GetType(Date), AllowNull:=False)
            Me.AddColumn("MonthlyRate", GetType(Integer), AllowNull:=False)
            Me.AddColumn("DaysPaid", GetType(Integer), AllowNull:=False)
            Me.AddColumn("DailyRate", GetType(Integer), AllowNull:=False)
            Me.AddColumn("HoursPaid", GetType(Decimal), AllowNull:=False)
            Me.AddColumn("HourlyRate", GetType(Integer), AllowNull:=False)
            Me.AddColumn("OTHoursPaid", GetType(Decimal), AllowNull:=False)
            Me.AddColumn("OTHourlyRate", GetType(Integer), AllowNull:=False)
            Me.AddColumn("BonusHoursPaid", GetType(Decimal), AllowNull:=False)
            Me.AddColumn("BonusHourlyRate", GetType(Integer), AllowNull:=False)
            Me.AddColumn("BonusAmount", GetType(Integer), AllowNull:=False)
            Me.AddColumn("Wk1Hours", GetType(Decimal), AllowNull:=False)
            Me.AddColumn("Wk2Hours", GetType(Decimal), AllowNull:=False)
            Me.AddColumn("Wk3Hours", GetType(Decimal), AllowNull:=False)
            Me.AddColumn("Wk4Hours", GetType(Decimal), AllowNull:=False)
            Me.AddColumn("Wk5Hours", GetType(Decimal), AllowNull:=False)
            Me.AddColumn("Wk6Hours", GetType(Decimal), AllowNull:=False)
            Me.AddColumn("Comment", GetType(String), MaxLength:=1000)
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.Columns("PayrollDetailID")}
        End Sub

        Public Function NewPayrollDetailsRow() As PayrollDetailsRow
            Return CType(Me.NewRow, PayrollDetailsRow)
        End Function

        Public Sub AddPayrollDetailsRow(ByVal row As PayrollDetailsRow)
            Me.Rows.Add(row)
        End Sub
    End Class

    Partial Public Class PayrollDetailsRow
        Inherits TypedDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property PayrollDetailID() As Integer
            Get
                Return CType(Me.GetValue("PayrollDetailID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("PayrollDetailID") = value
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

        Public Property PayPeriodStartDate() As Date
            Get
                Return CType(Me.GetValue("PayPeriodStartDate"), Date)
            End Get
            Set(ByVal value As Date)
                Me("PayPeriodStartDate") = value
            End Set
        End Property

        Public Property PayPeriodEndDate() As Date
            Get
                Return CType(Me.GetValue("PayPeriodEndDate"), Date)
            End Get
            Set(ByVal value As Date)
                Me("PayPeriodEndDate") = value
            End Set
        End Property

        Public Property MonthlyRate() As Integer
            Get
                Return CType(Me.GetValue("MonthlyRate"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("MonthlyRate") = value
            End Set
        End Property

        Public Property DaysPaid() As Integer
            Get
                Return CType(Me.GetValue("DaysPaid"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("DaysPaid") = value
            End Set
        End Property

        Public Property DailyRate() As Integer
            Get
                Return CType(Me.GetValue("DailyRate"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("DailyRate") = value
            End Set
        End Property

        Public Property HoursPaid() As Decimal
            Get
                Return CType(Me.GetValue("HoursPaid"), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me("HoursPaid") = value
            End Set
        End Property

        Public Property HourlyRate() As Integer
            Get
                Return CType(Me.GetValue("HourlyRate"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("HourlyRate") = value
            End Set
        End Property

        Public Property OTHoursPaid() As Decimal
            Get
                Return CType(Me.GetValue("OTHoursPaid"), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me("OTHoursPaid") = value
            End Set
        End Property

        Public Property OTHourlyRate() As Integer
            Get
                Return CType(Me.GetValue("OTHourlyRate"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("OTHourlyRate") = value
            End Set
        End Property

        Public Property BonusHoursPaid() As Decimal
            Get
                Return CType(Me.GetValue("BonusHoursPaid"), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me("BonusHoursPaid") = value
            End Set
        End Property

        Public Property BonusHourlyRate() As Integer
            Get
                Return CType(Me.GetValue("BonusHourlyRate"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("BonusHourlyRate") = value
            End Set
        End Property

        Public Property BonusAmount() As Integer
            Get
                Return CType(Me.GetValue("BonusAmount"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("BonusAmount") = value
            End Set
        End Property

        Public Property Wk1Hours() As Decimal
            Get
                Return CType(Me.GetValue("Wk1Hours"), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me("Wk1Hours") = value
            End Set
        End Property

        Public Property Wk2Hours() As Decimal
            Get
                Return CType(Me.GetValue("Wk2Hours"), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me("Wk2Hours") = value
            End Set
        End Property

        Public Property Wk3Hours() As Decimal
            Get
                Return CType(Me.GetValue("Wk3Hours"), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me("Wk3Hours") = value
            End Set
        End Property

        Public Property Wk4Hours() As Decimal
            Get
                Return CType(Me.GetValue("Wk4Hours"), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me("Wk4Hours") = value
            End Set
        End Property

        Public Property Wk5Hours() As Decimal
            Get
                Return CType(Me.GetValue("Wk5Hours"), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me("Wk5Hours") = value
            End Set
        End Property

        Public Property Wk6Hours() As Decimal
            Get
                Return CType(Me.GetValue("Wk6Hours"), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me("Wk6Hours") = value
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
    End Class
End Class
