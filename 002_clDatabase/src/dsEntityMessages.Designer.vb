Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet of the EntityMessages table, in the plain form of a DataSet designer file (the
'''columns follow the table's adapter and SQL). The shared parts are in TypedDataSets.vb.
'''</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class dsEntityMessages
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New
        Me.DataSetName = "dsEntityMessages"
        Me.Tables.Add(New EntityMessagesDataTable())
    End Sub

    Public ReadOnly Property EntityMessages() As EntityMessagesDataTable
        Get
            Return CType(Me.Tables("EntityMessages"), EntityMessagesDataTable)
        End Get
    End Property

    Partial Public Class EntityMessagesDataTable
        Inherits TypedDataTable(Of EntityMessagesRow)

        Public Sub New()
            MyBase.New("EntityMessages")
            Me.AddColumn("EntityMessageID", GetType(Integer), AllowNull:=False, Identity:=True)
            Me.AddColumn("RecipientEntityID", GetType(Integer), AllowNull:=False)
            Me.AddColumn("SenderEntityID", GetType(Integer), AllowNull:=False)
            Me.AddColumn("SendDate", GetType(Date), AllowNull:=False)
            Me.AddColumn("ReceiveDate", GetType(Date), AllowNull:=False)
            Me.AddColumn("ReadDate", GetType(Date), AllowNull:=False)
            Me.AddColumn("ReviewDate", GetType(Date), AllowNull:=False)
            Me.AddColumn("ReviewUserID", GetType(Integer), AllowNull:=False)
            Me.AddColumn("EditorUserID", GetType(Integer), AllowNull:=False)
            Me.AddColumn("ReviewStatus", GetType(Integer), AllowNull:=False)
            Me.AddColumn("Subject_Orig", GetType(String), AllowNull:=False, MaxLength:=200)
            Me.AddColumn("Subject_Edited", GetType(String), AllowNull:=False, MaxLength:=200)
            Me.AddColumn("Message_Orig", GetType(String), AllowNull:=False, MaxLength:=Integer.MaxValue)
            Me.AddColumn("Message_Edited", GetType(String), AllowNull:=False, MaxLength:=Integer.MaxValue)
            Me.AddColumn("IsRead", GetType(Boolean), AllowNull:=False)
            Me.AddColumn("ReplyParentGUID", GetType(String), AllowNull:=False, MaxLength:=36)
            Me.AddColumn("IsExternalEmail", GetType(Boolean), AllowNull:=False)
            Me.AddColumn("IsExportedToEmailServer", GetType(Boolean), AllowNull:=False)
            Me.AddColumn("GUID", GetType(String), AllowNull:=False, MaxLength:=36)
            Me.AddColumn("BillTransactionID", GetType(Integer), AllowNull:=False)
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.Columns("EntityMessageID")}
        End Sub

        Public Function NewEntityMessagesRow() As EntityMessagesRow
            Return CType(Me.NewRow, EntityMessagesRow)
        End Function

        Public Sub AddEntityMessagesRow(ByVal row As EntityMessagesRow)
            Me.Rows.Add(row)
        End Sub
    End Class

    Partial Public Class EntityMessagesRow
        Inherits TypedDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property EntityMessageID() As Integer
            Get
                Return CType(Me.GetValue("EntityMessageID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("EntityMessageID") = value
            End Set
        End Property

        Public Property RecipientEntityID() As Integer
            Get
                Return CType(Me.GetValue("RecipientEntityID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("RecipientEntityID") = value
            End Set
        End Property

        Public Property SenderEntityID() As Integer
            Get
                Return CType(Me.GetValue("SenderEntityID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("SenderEntityID") = value
            End Set
        End Property

        Public Property SendDate() As Date
            Get
                Return CType(Me.GetValue("SendDate"), Date)
            End Get
            Set(ByVal value As Date)
                Me("SendDate") = value
            End Set
        End Property

        Public Property ReceiveDate() As Date
            Get
                Return CType(Me.GetValue("ReceiveDate"), Date)
            End Get
            Set(ByVal value As Date)
                Me("ReceiveDate") = value
            End Set
        End Property

        Public Property ReadDate() As Date
            Get
                Return CType(Me.GetValue("ReadDate"), Date)
            End Get
            Set(ByVal value As Date)
                Me("ReadDate") = value
            End Set
        End Property

        Public Property ReviewDate() As Date
            Get
                Return CType(Me.GetValue("ReviewDate"), Date)
            End Get
            Set(ByVal value As Date)
                Me("ReviewDate") = value
            End Set
        End Property

        Public Property ReviewUserID() As Integer
            Get
                Return CType(Me.GetValue("ReviewUserID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("ReviewUserID") = value
            End Set
        End Property

        Public Property EditorUserID() As Integer
            Get
                Return CType(Me.GetValue("EditorUserID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("EditorUserID") = value
            End Set
        End Property

        Public Property ReviewStatus() As Integer
            Get
                Return CType(Me.GetValue("ReviewStatus"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("ReviewStatus") = value
            End Set
        End Property

        Public Property Subject_Orig() As String
            Get
                Return CType(Me.GetValue("Subject_Orig"), String)
            End Get
            Set(ByVal value As String)
                Me("Subject_Orig") = value
            End Set
        End Property

        Public Property Subject_Edited() As String
            Get
                Return CType(Me.GetValue("Subject_Edited"), String)
            End Get
            Set(ByVal value As String)
                Me("Subject_Edited") = value
            End Set
        End Property

        Public Property Message_Orig() As String
            Get
                Return CType(Me.GetValue("Message_Orig"), String)
            End Get
            Set(ByVal value As String)
                Me("Message_Orig") = value
            End Set
        End Property

        Public Property Message_Edited() As String
            Get
                Return CType(Me.GetValue("Message_Edited"), String)
            End Get
            Set(ByVal value As String)
                Me("Message_Edited") = value
            End Set
        End Property

        Public Property IsRead() As Boolean
            Get
                Return CType(Me.GetValue("IsRead"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IsRead") = value
            End Set
        End Property

        Public Property ReplyParentGUID() As String
            Get
                Return CType(Me.GetValue("ReplyParentGUID"), String)
            End Get
            Set(ByVal value As String)
                Me("ReplyParentGUID") = value
            End Set
        End Property

        Public Property IsExternalEmail() As Boolean
            Get
                Return CType(Me.GetValue("IsExternalEmail"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IsExternalEmail") = value
            End Set
        End Property

        Public Property IsExportedToEmailServer() As Boolean
            Get
                Return CType(Me.GetValue("IsExportedToEmailServer"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IsExportedToEmailServer") = value
            End Set
        End Property

        Public Property GUID() As String
            Get
                Return CType(Me.GetValue("GUID"), String)
            End Get
            Set(ByVal value As String)
                Me("GUID") = value
            End Set
        End Property

        Public Property BillTransactionID() As Integer
            Get
                Return CType(Me.GetValue("BillTransactionID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("BillTransactionID") = value
            End Set
        End Property
    End Class
End Class
