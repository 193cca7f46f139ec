Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet of the IVRCalls table, in the plain form of a DataSet designer file (the
'''columns follow the table's adapter and SQL). The shared parts are in TypedDataSets.vb.
'''</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class dsIVRCalls
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New
        Me.DataSetName = "dsIVRCalls"
        Me.Tables.Add(New IVRCallsDataTable())
    End Sub

    Public ReadOnly Property IVRCalls() As IVRCallsDataTable
        Get
            Return CType(Me.Tables("IVRCalls"), IVRCallsDataTable)
        End Get
    End Property

    Partial Public Class IVRCallsDataTable
        Inherits TypedDataTable(Of IVRCallsRow)

        Public Sub New()
            MyBase.New("IVRCalls")
            Me.AddColumn("IVRCallID", GetType(Integer), AllowNull:=False, Identity:=True)
            Me.AddColumn("DateCallStart", GetType(Date), AllowNull:=False)
            Me.AddColumn("DateCallEnd", GetType(Date), AllowNull:=False)
            Me.AddColumn("CallSeconds", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("CallHour", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("EntityID", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.Columns("IVRCallID")}
        End Sub

        Public Function NewIVRCallsRow() As IVRCallsRow
            Return CType(Me.NewRow, IVRCallsRow)
        End Function

        Public Sub AddIVRCallsRow(ByVal row As IVRCallsRow)
            Me.Rows.Add(row)
        End Sub
    End Class

    Partial Public Class IVRCallsRow
        Inherits TypedDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property IVRCallID() As Integer
            Get
                Return CType(Me.GetValue("IVRCallID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("IVRCallID") = value
            End Set
        End Property

        Public Property DateCallStart() As Date
            Get
                Return CType(Me.GetValue("DateCallStart"), Date)
            End Get
            Set(ByVal value As Date)
                Me("DateCallStart") = value
            End Set
        End Property

        Public Property DateCallEnd() As Date
            Get
                Return CType(Me.GetValue("DateCallEnd"), Date)
            End Get
            Set(ByVal value As Date)
                Me("DateCallEnd") = value
            End Set
        End Property

        Public Property CallSeconds() As Integer
            Get
                Return CType(Me.GetValue("CallSeconds"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("CallSeconds") = value
            End Set
        End Property

        Public Property CallHour() As Integer
            Get
                Return CType(Me.GetValue("CallHour"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("CallHour") = value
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
    End Class
End Class
