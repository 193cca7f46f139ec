Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet of the AutoOffsiteBackups table, in the plain form of a DataSet designer file (the
'''columns follow the table's adapter and SQL). The shared parts are in TypedDataSets.vb.
'''</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class dsAutoOffsiteBackups
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New
        Me.DataSetName = "dsAutoOffsiteBackups"
        Me.Tables.Add(New AutoOffsiteBackupsDataTable())
    End Sub

    Public ReadOnly Property AutoOffsiteBackups() As AutoOffsiteBackupsDataTable
        Get
            Return CType(Me.Tables("AutoOffsiteBackups"), AutoOffsiteBackupsDataTable)
        End Get
    End Property

    Partial Public Class AutoOffsiteBackupsDataTable
        Inherits TypedDataTable(Of AutoOffsiteBackupsRow)

        Public Sub New()
            MyBase.New("AutoOffsiteBackups")
            Me.AddColumn("AutoOffsiteBackupID", GetType(Integer), AllowNull:=False, Identity:=True)
            Me.AddColumn("FileName", GetType(String), AllowNull:=False, MaxLength:=100)
            Me.AddColumn("BackupType", GetType(Byte), AllowNull:=False)
            Me.AddColumn("BackupDate", GetType(Date), AllowNull:=False)
            Me.AddColumn("UploadedDate", GetType(Date), AllowNull:=False)
            Me.AddColumn("BackupStatus", GetType(Byte), AllowNull:=False)
            Me.AddColumn("UploadFailures", GetType(Integer), AllowNull:=False)
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.Columns("AutoOffsiteBackupID")}
        End Sub

        Public Function NewAutoOffsiteBackupsRow() As AutoOffsiteBackupsRow
            Return CType(Me.NewRow, AutoOffsiteBackupsRow)
        End Function

        Public Sub AddAutoOffsiteBackupsRow(ByVal row As AutoOffsiteBackupsRow)
            Me.Rows.Add(row)
        End Sub
    End Class

    Partial Public Class AutoOffsiteBackupsRow
        Inherits TypedDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property AutoOffsiteBackupID() As Integer
            Get
                Return CType(Me.GetValue("AutoOffsiteBackupID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("AutoOffsiteBackupID") = value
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

        Public Property BackupType() As Byte
            Get
                Return CType(Me.GetValue("BackupType"), Byte)
            End Get
            Set(ByVal value As Byte)
                Me("BackupType") = value
            End Set
        End Property

        Public Property BackupDate() As Date
            Get
                Return CType(Me.GetValue("BackupDate"), Date)
            End Get
            Set(ByVal value As Date)
                Me("BackupDate") = value
            End Set
        End Property

        Public Property UploadedDate() As Date
            Get
                Return CType(Me.GetValue("UploadedDate"), Date)
            End Get
            Set(ByVal value As Date)
                Me("UploadedDate") = value
            End Set
        End Property

        Public Property BackupStatus() As Byte
            Get
                Return CType(Me.GetValue("BackupStatus"), Byte)
            End Get
            Set(ByVal value As Byte)
                Me("BackupStatus") = value
            End Set
        End Property

        Public Property UploadFailures() As Integer
            Get
                Return CType(Me.GetValue("UploadFailures"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("UploadFailures") = value
            End Set
        End Property
    End Class
End Class
