Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet of the ResidentEvents table, in the plain form of a DataSet designer file (the
'''columns follow the table's adapter and SQL). The shared parts are in TypedDataSets.vb.
'''</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class dsResidentEvents
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New
        Me.DataSetName = "dsResidentEvents"
        Me.Tables.Add(New ResidentEventsDataTable())
    End Sub

    Public ReadOnly Property ResidentEvents() As ResidentEventsDataTable
        Get
            Return CType(Me.Tables("ResidentEvents"), ResidentEventsDataTable)
        End Get
    End Property

    Partial Public Class ResidentEventsDataTable
        Inherits TypedDataTable(Of ResidentEventsRow)

        Public Sub New()
            MyBase.New("ResidentEvents")
            Me.AddColumn("EventID", GetType(Integer), AllowNull:=False, Identity:=True)
            Me.AddColumn("ParentEventID", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("EntityID", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("DatePosted", GetType(Date), AllowNull:=False)
            Me.AddColumn("Action", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("UserID", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("Comment", GetType(String), AllowNull:=False, MaxLength:=1000, DefaultValue:="")
            Me.AddColumn("DocGUID", GetType(String), AllowNull:=False, MaxLength:=36, DefaultValue:="0")
            Me.AddColumn("PaymentPlanID", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("GUIDRef", GetType(String), AllowNull:=False, MaxLength:=36)
            Me.AddColumn("PrintingStatus", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("PrintedDate", GetType(Date), AllowNull:=False)
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.Columns("EventID")}
        End Sub

        Public Function NewResidentEventsRow() As ResidentEventsRow
            Return CType(Me.NewRow, ResidentEventsRow)
        End Function

        Public Sub AddResidentEventsRow(ByVal row As ResidentEventsRow)
            Me.Rows.Add(row)
        End Sub
    End Class

    Partial Public Class ResidentEventsRow
        Inherits TypedDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property EventID() As Integer
            Get
                Return CType(Me.GetValue("EventID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("EventID") = value
            End Set
        End Property

        Public Property ParentEventID() As Integer
            Get
                Return CType(Me.GetValue("ParentEventID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("ParentEventID") = value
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

        Public Property DatePosted() As Date
            Get
                Return CType(Me.GetValue("DatePosted"), Date)
            End Get
            Set(ByVal value As Date)
                Me("DatePosted") = value
            End Set
        End Property

        Public Property Action() As Integer
            Get
                Return CType(Me.GetValue("Action"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Action") = value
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

        Public Property Comment() As String
            Get
                Return CType(Me.GetValue("Comment"), String)
            End Get
            Set(ByVal value As String)
                Me("Comment") = value
            End Set
        End Property

        Public Property DocGUID() As String
            Get
                Return CType(Me.GetValue("DocGUID"), String)
            End Get
            Set(ByVal value As String)
                Me("DocGUID") = value
            End Set
        End Property

        Public Property PaymentPlanID() As Integer
            Get
                Return CType(Me.GetValue("PaymentPlanID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("PaymentPlanID") = value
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

        Public Property PrintingStatus() As Integer
            Get
                Return CType(Me.GetValue("PrintingStatus"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("PrintingStatus") = value
            End Set
        End Property

        Public Property PrintedDate() As Date
            Get
                Return CType(Me.GetValue("PrintedDate"), Date)
            End Get
            Set(ByVal value As Date)
                Me("PrintedDate") = value
            End Set
        End Property
    End Class
End Class
