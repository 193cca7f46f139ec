Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet of the PasswordHistory table, in the plain form of a DataSet designer file (the
'''columns follow the table's adapter and SQL). The shared parts are in TypedDataSets.vb.
'''</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class dsPasswordHistory
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New
        Me.DataSetName = "dsPasswordHistory"
        Me.Tables.Add(New PasswordHistoryDataTable())
    End Sub

    Public ReadOnly Property PasswordHistory() As PasswordHistoryDataTable
        Get
            Return CType(Me.Tables("PasswordHistory"), PasswordHistoryDataTable)
        End Get
    End Property

    Partial Public Class PasswordHistoryDataTable
        Inherits TypedDataTable(Of PasswordHistoryRow)

        Public Sub New()
            MyBase.New("PasswordHistory")
            Me.AddColumn("PasswordHistoryID", GetType(Integer), AllowNull:=False, Identity:=True)
            Me.AddColumn("UserID", GetType(Integer), AllowNull:=False)
            Me.AddColumn("Password", GetType(Byte()), AllowNull:=False)
            Me.AddColumn("DateCreated", GetType(Date), AllowNull:=False)
            Me.AddColumn("DateEnded", GetType(Date), AllowNull:=False)
            Me.AddColumn("UserReset", GetType(Integer))
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.Columns("PasswordHistoryID")}
        End Sub

        Public Function NewPasswordHistoryRow() As PasswordHistoryRow
            Return CType(Me.NewRow, PasswordHistoryRow)
        End Function

        Public Sub AddPasswordHistoryRow(ByVal row As PasswordHistoryRow)
            Me.Rows.Add(row)
        End Sub
    End Class

    Partial Public Class PasswordHistoryRow
        Inherits TypedDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property PasswordHistoryID() As Integer
            Get
                Return CType(Me.GetValue("PasswordHistoryID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("PasswordHistoryID") = value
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

        Public Property Password() As Byte()
            Get
                Return CType(Me.GetValue("Password"), Byte())
            End Get
            Set(ByVal value As Byte())
                Me("Password") = value
            End Set
        End Property

        Public Property DateCreated() As Date
            Get
                Return CType(Me.GetValue("DateCreated"), Date)
            End Get
            Set(ByVal value As Date)
                Me("DateCreated") = value
            End Set
        End Property

        Public Property DateEnded() As Date
            Get
                Return CType(Me.GetValue("DateEnded"), Date)
            End Get
            Set(ByVal value As Date)
                Me("DateEnded") = value
            End Set
        End Property

        Public Property UserReset() As Integer
            Get
                Return CType(Me.GetValue("UserReset"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("UserReset") = value
            End Set
        End Property
    End Class
End Class
