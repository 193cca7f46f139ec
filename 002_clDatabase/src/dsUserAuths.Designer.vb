Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet of the UserAuths table, in the plain form of a DataSet designer file (the
'''columns follow the table's adapter and SQL). The shared parts are in TypedDataSets.vb.
'''</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class dsUserAuths
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New
        Me.DataSetName = "dsUserAuths"
        Me.Tables.Add(New UserAuthsDataTable())
    End Sub

    Public ReadOnly Property UserAuths() As UserAuthsDataTable
        Get
            Return CType(Me.Tables("UserAuths"), UserAuthsDataTable)
        End Get
    End Property

    Partial Public Class UserAuthsDataTable
        Inherits TypedDataTable(Of UserAuthsRow)

        Public Sub New()
            MyBase.New("UserAuths")
            Me.AddColumn("UserAuthID", GetType(Integer), AllowNull:=False, Identity:=True)
            Me.AddColumn("UserID", GetType(Integer))
            Me.AddColumn("Username", GetType(String), AllowNull:=False, MaxLength:=20)
            Me.AddColumn("User2FA", GetType(Guid), AllowNull:=False)
            Me.AddColumn("Username2FA", GetType(String), AllowNull:=False, MaxLength:=50)
            Me.AddColumn("AccessStart", GetType(Date), AllowNull:=False)
            Me.AddColumn("AccessHeartbeat", GetType(Date), AllowNull:=False)
            Me.AddColumn("AccessEnd", GetType(Date), AllowNull:=False)
            Me.AddColumn("StationID", GetType(Integer), AllowNull:=False)
            Me.AddColumn("AuthResponseLocal", GetType(Integer), AllowNull:=False)
            Me.AddColumn("AuthResponseWeb", GetType(Integer), AllowNull:=False)
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.Columns("UserAuthID")}
        End Sub

        Public Function NewUserAuthsRow() As UserAuthsRow
            Return CType(Me.NewRow, UserAuthsRow)
        End Function

        Public Sub AddUserAuthsRow(ByVal row As UserAuthsRow)
            Me.Rows.Add(row)
        End Sub
    End Class

    Partial Public Class UserAuthsRow
        Inherits TypedDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property UserAuthID() As Integer
            Get
                Return CType(Me.GetValue("UserAuthID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("UserAuthID") = value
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

        Public Property Username() As String
            Get
                Return CType(Me.GetValue("Username"), String)
            End Get
            Set(ByVal value As String)
                Me("Username") = value
            End Set
        End Property

        Public Property User2FA() As Guid
            Get
                Return CType(Me.GetValue("User2FA"), Guid)
            End Get
            Set(ByVal value As Guid)
                Me("User2FA") = value
            End Set
        End Property

        Public Property Username2FA() As String
            Get
                Return CType(Me.GetValue("Username2FA"), String)
            End Get
            Set(ByVal value As String)
                Me("Username2FA") = value
            End Set
        End Property

        Public Property AccessStart() As Date
            Get
                Return CType(Me.GetValue("AccessStart"), Date)
            End Get
            Set(ByVal value As Date)
                Me("AccessStart") = value
            End Set
        End Property

        Public Property AccessHeartbeat() As Date
            Get
                Return CType(Me.GetValue("AccessHeartbeat"), Date)
            End Get
            Set(ByVal value As Date)
                Me("AccessHeartbeat") = value
            End Set
        End Property

        Public Property AccessEnd() As Date
            Get
                Return CType(Me.GetValue("AccessEnd"), Date)
            End Get
            Set(ByVal value As Date)
                Me("AccessEnd") = value
            End Set
        End Property

        Public Property StationID() As Integer
            Get
                Return CType(Me.GetValue("StationID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("StationID") = value
            End Set
        End Property

        Public Property AuthResponseLocal() As Integer
            Get
                Return CType(Me.GetValue("AuthResponseLocal"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("AuthResponseLocal") = value
            End Set
        End Property

        Public Property AuthResponseWeb() As Integer
            Get
                Return CType(Me.GetValue("AuthResponseWeb"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("AuthResponseWeb") = value
            End Set
        End Property
    End Class
End Class
