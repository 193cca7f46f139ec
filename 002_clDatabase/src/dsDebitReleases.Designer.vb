Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet of the DebitReleases table, in the plain form of a DataSet designer file (the
'''columns follow the table's adapter and SQL). The shared parts are in TypedDataSets.vb.
'''</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class dsDebitReleases
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New
        Me.DataSetName = "dsDebitReleases"
        Me.Tables.Add(New DebitReleasesDataTable())
    End Sub

    Public ReadOnly Property DebitReleases() As DebitReleasesDataTable
        Get
            Return CType(Me.Tables("DebitReleases"), DebitReleasesDataTable)
        End Get
    End Property

    Partial Public Class DebitReleasesDataTable
        Inherits TypedDataTable(Of DebitReleasesRow)

        Public Sub New()
            MyBase.New("DebitReleases")
            Me.AddColumn("DebitReleaseID", GetType(Integer), AllowNull:=False, Identity:=True)
            Me.AddColumn("TransactionID", GetType(Integer), AllowNull:=False)
            Me.AddColumn("EntityID", GetType(Integer), AllowNull:=False)
            Me.AddColumn("CardNumber", GetType(String), AllowNull:=False, MaxLength:=1000)
            Me.AddColumn("IsLoaded", GetType(Boolean), AllowNull:=False)
            Me.AddColumn("ACHTransID", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("ErrorMessage", GetType(String), AllowNull:=False, MaxLength:=1000, DefaultValue:="")
            Me.AddColumn("VoidACHTransID", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("CardHash", GetType(String), AllowNull:=False, MaxLength:=100, DefaultValue:="")
            Me.AddColumn("LoadTransactionGUID", GetType(String), AllowNull:=False, MaxLength:=36)
            Me.AddColumn("ReleaseToContactID", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("ProxyName", GetType(String), MaxLength:=30)
            Me.AddColumn("ReleaseType", GetType(Short), AllowNull:=False, DefaultValue:=0)
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.Columns("DebitReleaseID")}
        End Sub

        Public Function NewDebitReleasesRow() As DebitReleasesRow
            Return CType(Me.NewRow, DebitReleasesRow)
        End Function

        Public Sub AddDebitReleasesRow(ByVal row As DebitReleasesRow)
            Me.Rows.Add(row)
        End Sub
    End Class

    Partial Public Class DebitReleasesRow
        Inherits TypedDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property DebitReleaseID() As Integer
            Get
                Return CType(Me.GetValue("DebitReleaseID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("DebitReleaseID") = value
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

        Public Property EntityID() As Integer
            Get
                Return CType(Me.GetValue("EntityID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("EntityID") = value
            End Set
        End Property

        Public Property CardNumber() As String
            Get
                Return CType(Me.GetValue("CardNumber"), String)
            End Get
            Set(ByVal value As String)
                Me("CardNumber") = value
            End Set
        End Property

        Public Property IsLoaded() As Boolean
            Get
                Return CType(Me.GetValue("IsLoaded"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IsLoaded") = value
            End Set
        End Property

        Public Property ACHTransID() As Integer
            Get
                Return CType(Me.GetValue("ACHTransID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("ACHTransID") = value
            End Set
        End Property

        Public Property ErrorMessage() As String
            Get
                Return CType(Me.GetValue("ErrorMessage"), String)
            End Get
            Set(ByVal value As String)
                Me("ErrorMessage") = value
            End Set
        End Property

        Public Property VoidACHTransID() As Integer
            Get
                Return CType(Me.GetValue("VoidACHTransID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("VoidACHTransID") = value
            End Set
        End Property

        Public Property CardHash() As String
            Get
                Return CType(Me.GetValue("CardHash"), String)
            End Get
            Set(ByVal value As String)
                Me("CardHash") = value
            End Set
        End Property

        Public Property LoadTransactionGUID() As String
            Get
                Return CType(Me.GetValue("LoadTransactionGUID"), String)
            End Get
            Set(ByVal value As String)
                Me("LoadTransactionGUID") = value
            End Set
        End Property

        Public Property ReleaseToContactID() As Integer
            Get
                Return CType(Me.GetValue("ReleaseToContactID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("ReleaseToContactID") = value
            End Set
        End Property

        Public Property ProxyName() As String
            Get
                Return CType(Me.GetValue("ProxyName"), String)
            End Get
            Set(ByVal value As String)
                Me("ProxyName") = value
            End Set
        End Property

        Public Property ReleaseType() As Short
            Get
                Return CType(Me.GetValue("ReleaseType"), Short)
            End Get
            Set(ByVal value As Short)
                Me("ReleaseType") = value
            End Set
        End Property
    End Class
End Class
