Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet of the Forfeitures table, in the plain form of a DataSet designer file (the
'''columns follow the table's adapter and SQL). The shared parts are in TypedDataSets.vb.
'''</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class dsForfeitures
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New
        Me.DataSetName = "dsForfeitures"
        Me.Tables.Add(New ForfeituresDataTable())
    End Sub

    Public ReadOnly Property Forfeitures() As ForfeituresDataTable
        Get
            Return CType(Me.Tables("Forfeitures"), ForfeituresDataTable)
        End Get
    End Property

    Partial Public Class ForfeituresDataTable
        Inherits TypedDataTable(Of ForfeituresRow)

        Public Sub New()
            MyBase.New("Forfeitures")
            Me.AddColumn("ForfeitureID", GetType(Integer), AllowNull:=False, Identity:=True)
            Me.AddColumn("ForfeitureDate", GetType(Date))
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.Columns("ForfeitureID")}
        End Sub

        Public Function NewForfeituresRow() As ForfeituresRow
            Return CType(Me.NewRow, ForfeituresRow)
        End Function

        Public Sub AddForfeituresRow(ByVal row As ForfeituresRow)
            Me.Rows.Add(row)
        End Sub
    End Class

    Partial Public Class ForfeituresRow
        Inherits TypedDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property ForfeitureID() As Integer
            Get
                Return CType(Me.GetValue("ForfeitureID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("ForfeitureID") = value
            End Set
        End Property

        Public Function IsForfeitureIDNull() As Boolean
            Return Me.IsNull("ForfeitureID")
        End Function

        Public Property ForfeitureDate() As Date
            Get
                Return CType(Me.GetValue("ForfeitureDate"), Date)
            End Get
            Set(ByVal value As Date)
                Me("ForfeitureDate") = value
            End Set
        End Property
    End Class
End Class
