Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet of the Users table, in the plain form of a DataSet designer file (the
'''columns follow the table's adapter and SQL). The shared parts are in TypedDataSets.vb.
'''</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class dsUsers
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New
        Me.DataSetName = "dsUsers"
        Me.Tables.Add(New UsersDataTable())
    End Sub

    Public ReadOnly Property Users() As UsersDataTable
        Get
            Return CType(Me.Tables("Users"), UsersDataTable)
        End Get
    End Property

    Partial Public Class UsersDataTable
        Inherits TypedDataTable(Of UsersRow)

        Public Sub New()
            MyBase.New("Users")
            Me.AddColumn("UserID", GetType(Integer), AllowNull:=False, Identity:=True)
            Me.AddColumn("FirstName", GetType(String), AllowNull:=False, MaxLength:=50)
            Me.AddColumn("LastName", GetType(String), AllowNull:=False, MaxLength:=50)
            Me.AddColumn("UserName", GetType(String), AllowNull:=False, MaxLength:=20)
            Me.AddColumn("Password", GetType(Byte()), AllowNull:=False)
            Me.AddColumn("IsActive", GetType(Boolean))
            Me.AddColumn("IsAdmin", GetType(Boolean))
            Me.AddColumn("SecurityToken1", GetType(Long))
            Me.AddColumn("SecurityToken2", GetType(Long))
            Me.AddColumn("HandheldUserName", GetType(String), AllowNull:=False, MaxLength:=10, DefaultValue:="")
            Me.AddColumn("HandheldPassword", GetType(String), AllowNull:=False, MaxLength:=10, DefaultValue:="")
            Me.AddColumn("HandheldIsAdmin", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("IsGroupTemplate", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("CashDrawerID", GetType(Integer), AllowNull:=False, DefaultValue:=-1)
            Me.AddColumn("IsInternal", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("DefaultFacilityID", GetType(Integer))
            Me.AddColumn("UserIDString", GetType(String), MaxLength:=20)
            Me.AddColumn("AccountType", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("Web2FA", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("IsImported", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("ForcePasswordReset", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("Lockout", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.Columns("UserID")}
        End Sub

        Public Function NewUsersRow() As UsersRow
            Return CType(Me.NewRow, UsersRow)
        End Function

        Public Sub AddUsersRow(ByVal row As UsersRow)
            Me.Rows.Add(row)
        End Sub

        Public Function FindByUserID(ByVal UserID As Integer) As UsersRow
            Return CType(Me.Rows.Find(New Object() {UserID}), UsersRow)
        End Function
    End Class

    Partial Public Class UsersRow
        Inherits TypedDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property UserID() As Integer
            Get
                Return CType(Me.GetValue("UserID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("UserID") = value
            End Set
        End Property

        Public Property FirstName() As String
            Get
                Return CType(Me.GetValue("FirstName"), String)
            End Get
            Set(ByVal value As String)
                Me("FirstName") = value
            End Set
        End Property

        Public Property LastName() As String
            Get
                Return CType(Me.GetValue("LastName"), String)
            End Get
            Set(ByVal value As String)
                Me("LastName") = value
            End Set
        End Property

        Public Property UserName() As String
            Get
                Return CType(Me.GetValue("UserName"), String)
            End Get
            Set(ByVal value As String)
                Me("UserName") = value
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

        Public Property IsActive() As Boolean
            Get
                Return CType(Me.GetValue("IsActive"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IsActive") = value
            End Set
        End Property

        Public Property IsAdmin() As Boolean
            Get
                Return CType(Me.GetValue("IsAdmin"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IsAdmin") = value
            End Set
        End Property

        Public Property SecurityToken1() As Long
            Get
                Return CType(Me.GetValue("SecurityToken1"), Long)
            End Get
            Set(ByVal value As Long)
                Me("SecurityToken1") = value
            End Set
        End Property

        Public Property SecurityToken2() As Long
            Get
                Return CType(Me.GetValue("SecurityToken2"), Long)
            End Get
            Set(ByVal value As Long)
                Me("SecurityToken2") = value
            End Set
        End Property

        Public Property HandheldUserName() As String
            Get
                Return CType(Me.GetValue("HandheldUserName"), String)
            End Get
            Set(ByVal value As String)
                Me("HandheldUserName") = value
            End Set
        End Property

        Public Property HandheldPassword() As String
            Get
                Return CType(Me.GetValue("HandheldPassword"), String)
            End Get
            Set(ByVal value As String)
                Me("HandheldPassword") = value
            End Set
        End Property

        Public Property HandheldIsAdmin() As Boolean
            Get
                Return CType(Me.GetValue("HandheldIsAdmin"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("HandheldIsAdmin") = value
            End Set
        End Property

        Public Property IsGroupTemplate() As Boolean
            Get
                Return CType(Me.GetValue("IsGroupTemplate"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IsGroupTemplate") = value
            End Set
        End Property

        Public Property CashDrawerID() As Integer
            Get
                Return CType(Me.GetValue("CashDrawerID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("CashDrawerID") = value
            End Set
        End Property

        Public Property IsInternal() As Boolean
            Get
                Return CType(Me.GetValue("IsInternal"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IsInternal") = value
            End Set
        End Property

        Public Property DefaultFacilityID() As Integer
            Get
                Return CType(Me.GetValue("DefaultFacilityID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("DefaultFacilityID") = value
            End Set
        End Property

        Public Property UserIDString() As String
            Get
                Return CType(Me.GetValue("UserIDString"), String)
            End Get
            Set(ByVal value As String)
                Me("UserIDString") = value
            End Set
        End Property

        Public Property AccountType() As Integer
            Get
                Return CType(Me.GetValue("AccountType"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("AccountType") = value
            End Set
        End Property

        Public Property Web2FA() As Boolean
            Get
                Return CType(Me.GetValue("Web2FA"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("Web2FA") = value
            End Set
        End Property

        Public Property IsImported() As Boolean
            Get
                Return CType(Me.GetValue("IsImported"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IsImported") = value
            End Set
        End Property

        Public Property ForcePasswordReset() As Boolean
            Get
                Return CType(Me.GetValue("ForcePasswordReset"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("ForcePasswordReset") = value
            End Set
        End Property

        Public Property Lockout() As Boolean
            Get
                Return CType(Me.GetValue("Lockout"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("Lockout") = value
            End Set
        End Property
    End Class
End Class
