Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet of the IndigentEmailChoices table, in the plain form of a DataSet designer file (the
'''columns follow the table's adapter and SQL). The shared parts are in TypedDataSets.vb.
'''</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class dsIndigentEmailChoices
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New
        Me.DataSetName = "dsIndigentEmailChoices"
        Me.Tables.Add(New IndigentEmailChoicesDataTable())
    End Sub

    Public ReadOnly Property IndigentEmailChoices() As IndigentEmailChoicesDataTable
        Get
            Return CType(Me.Tables("IndigentEmailChoices"), IndigentEmailChoicesDataTable)
        End Get
    End Property

    Partial Public Class IndigentEmailChoicesDataTable
        Inherits TypedDataTable(Of IndigentEmailChoicesRow)

        Public Sub New()
            MyBase.New("IndigentEmailChoices")
            Me.AddColumn("IndigentEmailChoiceID", GetType(Integer), AllowNull:=False, Identity:=True)
            Me.AddColumn("ResidentGUID", GetType(Guid), AllowNull:=False)
            Me.AddColumn("ChoseEmail", GetType(Boolean), AllowNull:=False)
            Me.AddColumn("ChoiceDate", GetType(Date), AllowNull:=False)
            Me.AddColumn("EffectiveDate", GetType(Date))
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.Columns("IndigentEmailChoiceID")}
        End Sub

        Public Function NewIndigentEmailChoicesRow() As IndigentEmailChoicesRow
            Return CType(Me.NewRow, IndigentEmailChoicesRow)
        End Function

        Public Sub AddIndigentEmailChoicesRow(ByVal row As IndigentEmailChoicesRow)
            Me.Rows.Add(row)
        End Sub
    End Class

    Partial Public Class IndigentEmailChoicesRow
        Inherits TypedDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property IndigentEmailChoiceID() As Integer
            Get
                Return CType(Me.GetValue("IndigentEmailChoiceID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("IndigentEmailChoiceID") = value
            End Set
        End Property

        Public Property ResidentGUID() As Guid
            Get
                Return CType(Me.GetValue("ResidentGUID"), Guid)
            End Get
            Set(ByVal value As Guid)
                Me("ResidentGUID") = value
            End Set
        End Property

        Public Property ChoseEmail() As Boolean
            Get
                Return CType(Me.GetValue("ChoseEmail"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("ChoseEmail") = value
            End Set
        End Property

        Public Property ChoiceDate() As Date
            Get
                Return CType(Me.GetValue("ChoiceDate"), Date)
            End Get
            Set(ByVal value As Date)
                Me("ChoiceDate") = value
            End Set
        End Property

        Public Property EffectiveDate() As Date
            Get
                Return CType(Me.GetValue("EffectiveDate"), Date)
            End Get
            Set(ByVal value As Date)
                Me("EffectiveDate") = value
            End Set
        End Property
    End Class
End Class
