Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet of the PaymentPlans table, in the plain form of a DataSet designer file (the
'''columns follow the table's adapter and SQL). The shared parts are in TypedDataSets.vb.
'''</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class dsPaymentPlans
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New
        Me.DataSetName = "dsPaymentPlans"
        Me.Tables.Add(New PaymentPlansDataTable())
    End Sub

    Public ReadOnly Property PaymentPlans() As PaymentPlansDataTable
        Get
            Return CType(Me.Tables("PaymentPlans"), PaymentPlansDataTable)
        End Get
    End Property

    Partial Public Class PaymentPlansDataTable
        Inherits TypedDataTable(Of PaymentPlansRow)

        Public Sub New()
            MyBase.New("PaymentPlans")
            Me.AddColumn("PaymentPlanID", GetType(Integer), AllowNull:=False, Identity:=True)
            Me.AddColumn("DatePosted", GetType(Date), AllowNull:=False)
            Me.AddColumn("UserOpened", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("EntityID", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("AgreementFormGUID", GetType(String), AllowNull:=False, MaxLength:=36, DefaultValue:="0")
            Me.AddColumn("DatePlanStart", GetType(Date), AllowNull:=False)
            Me.AddColumn("Comment", GetType(String), AllowNull:=False, MaxLength:=1000, DefaultValue:="")
            Me.AddColumn("PaymentAmount", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("DayDue", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("IsActive", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("IsConfirmed", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("DateClosed", GetType(Date), AllowNull:=False)
            Me.AddColumn("UserClosed", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("InmateContactID", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("EmployerContactID", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("InitialDebtAmount", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("GUIDRef", GetType(String), AllowNull:=False, MaxLength:=36)
            Me.AddColumn("NextDueDate", GetType(Date), AllowNull:=False)
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.Columns("PaymentPlanID")}
        End Sub

        Public Function NewPaymentPlansRow() As PaymentPlansRow
            Return CType(Me.NewRow, PaymentPlansRow)
        End Function

        Public Sub AddPaymentPlansRow(ByVal row As PaymentPlansRow)
            Me.Rows.Add(row)
        End Sub
    End Class

    Partial Public Class PaymentPlansRow
        Inherits TypedDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property PaymentPlanID() As Integer
            Get
                Return CType(Me.GetValue("PaymentPlanID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("PaymentPlanID") = value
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

        Public Property UserOpened() As Integer
            Get
                Return CType(Me.GetValue("UserOpened"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("UserOpened") = value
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

        Public Property AgreementFormGUID() As String
            Get
                Return CType(Me.GetValue("AgreementFormGUID"), String)
            End Get
            Set(ByVal value As String)
                Me("AgreementFormGUID") = value
            End Set
        End Property

        Public Property DatePlanStart() As Date
            Get
                Return CType(Me.GetValue("DatePlanStart"), Date)
            End Get
            Set(ByVal value As Date)
                Me("DatePlanStart") = value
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

        Public Property PaymentAmount() As Integer
            Get
                Return CType(Me.GetValue("PaymentAmount"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("PaymentAmount") = value
            End Set
        End Property

        Public Property DayDue() As Integer
            Get
                Return CType(Me.GetValue("DayDue"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("DayDue") = value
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

        Public Property IsConfirmed() As Boolean
            Get
                Return CType(Me.GetValue("IsConfirmed"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IsConfirmed") = value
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

        Public Property UserClosed() As Integer
            Get
                Return CType(Me.GetValue("UserClosed"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("UserClosed") = value
            End Set
        End Property

        Public Property InmateContactID() As Integer
            Get
                Return CType(Me.GetValue("InmateContactID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("InmateContactID") = value
            End Set
        End Property

        Public Property EmployerContactID() As Integer
            Get
                Return CType(Me.GetValue("EmployerContactID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("EmployerContactID") = value
            End Set
        End Property

        Public Property InitialDebtAmount() As Integer
            Get
                Return CType(Me.GetValue("InitialDebtAmount"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("InitialDebtAmount") = value
            End Set
        End Property

        Public Property GUIDRef() As String
            Get
                Return CType(Me.GetValue("GUIDRef"), String)
            End Get
            Set(ByVal value As String)
                Me("GUIDRef") = value
            End Set
        End Property

        Public Property NextDueDate() As Date
            Get
                Return CType(Me.GetValue("NextDueDate"), Date)
            End Get
            Set(ByVal value As Date)
                Me("NextDueDate") = value
            End Set
        End Property
    End Class
End Class
