Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet of the SharedDocuments table, in the plain form of a DataSet designer file (the
'''columns follow the table's adapter and SQL). The shared parts are in TypedDataSets.vb.
'''</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class dsSharedDocuments
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New
        Me.DataSetName = "dsSharedDocuments"
        Me.Tables.Add(New SharedDocumentsDataTable())
    End Sub

    Public ReadOnly Property SharedDocuments() As SharedDocumentsDataTable
        Get
            Return CType(Me.Tables("SharedDocuments"), SharedDocumentsDataTable)
        End Get
    End Property

    Partial Public Class SharedDocumentsDataTable
        Inherits TypedDataTable(Of SharedDocumentsRow)

        Public Sub New()
            MyBase.New("SharedDocuments")
            Me.AddColumn("DocumentID", GetType(Integer), AllowNull:=False, Identity:=True)
            Me.AddColumn("FileType", GetType(Integer), AllowNull:=False)
            Me.AddColumn("ExpirationDate", GetType(Date), AllowNull:=False)
            Me.AddColumn("CreatedBy", GetType(Integer), AllowNull:=False)
            Me.AddColumn("DocumentName", GetType(String), AllowNull:=False, MaxLength:=500)
            Me.AddColumn("Data", GetType(Byte()), AllowNull:=False)
            Me.AddColumn("LastUpdated", GetType(Date), AllowNull:=False)
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.Columns("DocumentID")}
        End Sub

        Public ReadOnly Property DataColumn() As Global.System.Data.DataColumn
            Get
                Return Me.Columns("Data")
            End Get
        End Property

        Public Function NewSharedDocumentsRow() As SharedDocumentsRow
            Return CType(Me.NewRow, SharedDocumentsRow)
        End Function

        Public Sub AddSharedDocumentsRow(ByVal row As SharedDocumentsRow)
            Me.Rows.Add(row)
        End Sub
    End Class

    Partial Public Class SharedDocumentsRow
        Inherits TypedDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property DocumentID() As Integer
            Get
                Return CType(Me.GetValue("DocumentID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("DocumentID") = value
            End Set
        End Property

        Public Property FileType() As Integer
            Get
                Return CType(Me.GetValue("FileType"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("FileType") = value
            End Set
        End Property

        Public Property ExpirationDate() As Date
            Get
                Return CType(Me.GetValue("ExpirationDate"), Date)
            End Get
            Set(ByVal value As Date)
                Me("ExpirationDate") = value
            End Set
        End Property

        Public Property CreatedBy() As Integer
            Get
                Return CType(Me.GetValue("CreatedBy"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("CreatedBy") = value
            End Set
        End Property

        Public Property DocumentName() As String
            Get
                Return CType(Me.GetValue("DocumentName"), String)
            End Get
            Set(ByVal value As String)
                Me("DocumentName") = value
            End Set
        End Property

        Public Property Data() As Byte()
            Get
                Return CType(Me.GetValue("Data"), Byte())
            End Get
            Set(ByVal value As Byte())
                Me("Data") = value
            End Set
        End Property

        Public Property LastUpdated() As Date
            Get
                Return CType(Me.GetValue("LastUpdated"), Date)
            End Get
            Set(ByVal value As Date)
                Me("LastUpdated") = value
            End Set
        End Property
    End Class
End Class
