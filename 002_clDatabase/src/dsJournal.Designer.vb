Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet of the Journal table, in the plain form of a DataSet designer file (the
'''columns follow the table's adapter and SQL). The shared parts are in TypedDataSets.vb.
'''</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class dsJournal
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New
        Me.DataSetName = "dsJournal"
        Me.Tables.Add(New JournalDataTable())
    End Sub

    Public ReadOnly Property Journal() As JournalDataTable
        Get
            Return CType(Me.Tables("Journal"), JournalDataTable)
        End Get
    End Property

    Partial Public Class JournalDataTable
        Inherits TypedDataTable(Of JournalRow)

        Public Sub New()
            MyBase.New("Journal")
            Me.AddColumn("EntryID", GetType(Integer), AllowNull:=False, Identity:=True)
            Me.AddColumn("TransactionID", GetType(Integer))
            Me.AddColumn("AccountID", GetType(Integer))
            Me.AddColumn("CRAmount", GetType(Decimal), AllowNull:=False)
            Me.AddColumn("DBAmount", GetType(Decimal), AllowNull:=False)
            Me.AddColumn("DatePosted", GetType(Date))
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.Columns("EntryID")}
        End Sub

        Public Function NewJournalRow() As JournalRow
            Return CType(Me.NewRow, JournalRow)
        End Function

        Public Sub AddJournalRow(ByVal row As JournalRow)
            Me.Rows.Add(row)
        End Sub
    End Class

    Partial Public Class JournalRow
        Inherits TypedDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property EntryID() As Integer
            Get
                Return CType(Me.GetValue("EntryID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("EntryID") = value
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

        Public Property AccountID() As Integer
            Get
                Return CType(Me.GetValue("AccountID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("AccountID") = value
            End Set
        End Property

        Public Property CRAmount() As Decimal
            Get
                Return CType(Me.GetValue("CRAmount"), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me("CRAmount") = value
            End Set
        End Property

        Public Property DBAmount() As Decimal
            Get
                Return CType(Me.GetValue("DBAmount"), Decimal)
            End Get
            Set(ByVal value As Decimal)
                Me("DBAmount") = value
            End Set
        End Property

        Public Property DatePosted() As Date
            Get
                Return CType(Me.GetValue("DatePosted"), Date)
            End Get
            Set(ByVal value As Date)
                Me("DatePosted") = value
            End Set
        End Property
    End Class
End Class
