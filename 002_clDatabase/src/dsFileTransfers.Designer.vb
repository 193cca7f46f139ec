Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet of the FileTransfers table, in the plain form of a DataSet designer file (the
'''columns follow the table's adapter and SQL). The shared parts are in TypedDataSets.vb.
'''</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class dsFileTransfers
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New
        Me.DataSetName = "dsFileTransfers"
        Me.Tables.Add(New FileTransfersDataTable())
    End Sub

    Public ReadOnly Property FileTransfers() As FileTransfersDataTable
        Get
            Return CType(Me.Tables("FileTransfers"), FileTransfersDataTable)
        End Get
    End Property

    Partial Public Class FileTransfersDataTable
        Inherits TypedDataTable(Of FileTransfersRow)

        Public Sub New()
            MyBase.New("FileTransfers")
            Me.AddColumn("FileTransferID", GetType(Integer), AllowNull:=False, Identity:=True)
            Me.AddColumn("FileName", GetType(String), AllowNull:=False, MaxLength:=260, DefaultValue:="")
            Me.AddColumn("SiteCode", GetType(String), AllowNull:=False, MaxLength:=20, DefaultValue:="")
            Me.AddColumn("TransferTime", GetType(Date), AllowNull:=False)
            Me.AddColumn("Type", GetType(Integer), AllowNull:=False)
            Me.AddColumn("Retries", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("StationName", GetType(String), AllowNull:=False, MaxLength:=25, DefaultValue:="")
            Me.AddColumn("UserID", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("WindowsUser", GetType(String), AllowNull:=False, MaxLength:=50, DefaultValue:="")
            Me.AddColumn("Message", GetType(String), AllowNull:=False, MaxLength:=255, DefaultValue:="")
            Me.AddColumn("WebserviceFileTransfer", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("WebPackEmailCode", GetType(String), AllowNull:=False, MaxLength:=255, DefaultValue:="")
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.Columns("FileTransferID")}
        End Sub

        Public Function NewFileTransfersRow() As FileTransfersRow
            Return CType(Me.NewRow, FileTransfersRow)
        End Function

        Public Sub AddFileTransfersRow(ByVal row As FileTransfersRow)
            Me.Rows.Add(row)
        End Sub
    End Class

    Partial Public Class FileTransfersRow
        Inherits TypedDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property FileTransferID() As Integer
            Get
                Return CType(Me.GetValue("FileTransferID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("FileTransferID") = value
            End Set
        End Property

        Public Property FileName() As String
            Get
                Return CType(Me.GetValue("FileName"), String)
            End Get
            Set(ByVal value As String)
                Me("FileName") = value
            End Set
        End Property

        Public Property SiteCode() As String
            Get
                Return CType(Me.GetValue("SiteCode"), String)
            End Get
            Set(ByVal value As String)
                Me("SiteCode") = value
            End Set
        End Property

        Public Property TransferTime() As Date
            Get
                Return CType(Me.GetValue("TransferTime"), Date)
            End Get
            Set(ByVal value As Date)
                Me("TransferTime") = value
            End Set
        End Property

        Public Property Type() As Integer
            Get
                Return CType(Me.GetValue("Type"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Type") = value
            End Set
        End Property

        Public Property Retries() As Integer
            Get
                Return CType(Me.GetValue("Retries"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Retries") = value
            End Set
        End Property

        Public Property StationName() As String
            Get
                Return CType(Me.GetValue("StationName"), String)
            End Get
            Set(ByVal value As String)
                Me("StationName") = value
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

        Public Property WindowsUser() As String
            Get
                Return CType(Me.GetValue("WindowsUser"), String)
            End Get
            Set(ByVal value As String)
                Me("WindowsUser") = value
            End Set
        End Property

        Public Property Message() As String
            Get
                Return CType(Me.GetValue("Message"), String)
            End Get
            Set(ByVal value As String)
                Me("Message") = value
            End Set
        End Property

        Public Property WebserviceFileTransfer() As Boolean
            Get
                Return CType(Me.GetValue("WebserviceFileTransfer"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("WebserviceFileTransfer") = value
            End Set
        End Property

        Public Property WebPackEmailCode() As String
            Get
                Return CType(Me.GetValue("WebPackEmailCode"), String)
            End Get
            Set(ByVal value As String)
                Me("WebPackEmailCode") = value
            End Set
        End Property
    End Class
End Class
