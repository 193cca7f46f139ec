Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet of the Postings table, in the plain form of a DataSet designer file (the
'''columns follow the table's adapter and SQL). The shared parts are in TypedDataSets.vb.
'''</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class dsPostings
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New
        Me.DataSetName = "dsPostings"
        Me.Tables.Add(New PostingsDataTable())
    End Sub

    Public ReadOnly Property Postings() As PostingsDataTable
        Get
            Return CType(Me.Tables("Postings"), PostingsDataTable)
        End Get
    End Property

    Partial Public Class PostingsDataTable
        Inherits TypedDataTable(Of PostingsRow)

        Public Sub New()
            MyBase.New("Postings")
            Me.AddColumn("PostingID", GetType(Integer), AllowNull:=False, Identity:=True)
            Me.AddColumn("GuidRef", GetType(Guid), AllowNull:=False)
            Me.AddColumn("DateStarted", GetType(Date), AllowNull:=False)
            Me.AddColumn("DateComplete", GetType(Date), AllowNull:=False)
            Me.AddColumn("Status", GetType(Byte), AllowNull:=False)
            Me.AddColumn("FacilityID", GetType(Integer), AllowNull:=False)
            Me.AddColumn("Type", GetType(Byte), AllowNull:=False, DefaultValue:=0)
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.Columns("PostingID")}
        End Sub

        Public Function NewPostingsRow() As PostingsRow
            Return CType(Me.NewRow, PostingsRow)
        End Function

        Public Sub AddPostingsRow(ByVal row As PostingsRow)
            Me.Rows.Add(row)
        End Sub
    End Class

    Partial Public Class PostingsRow
        Inherits TypedDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property PostingID() As Integer
            Get
                Return CType(Me.GetValue("PostingID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("PostingID") = value
            End Set
        End Property

        Public Property GuidRef() As Guid
            Get
                Return CType(Me.GetValue("GuidRef"), Guid)
            End Get
            Set(ByVal value As Guid)
                Me("GuidRef") = value
            End Set
        End Property

        Public Property DateStarted() As Date
            Get
                Return CType(Me.GetValue("DateStarted"), Date)
            End Get
            Set(ByVal value As Date)
                Me("DateStarted") = value
            End Set
        End Property

        Public Property DateComplete() As Date
            Get
                Return CType(Me.GetValue("DateComplete"), Date)
            End Get
            Set(ByVal value As Date)
                Me("DateComplete") = value
            End Set
        End Property

        Public Property Status() As Byte
            Get
                Return CType(Me.GetValue("Status"), Byte)
            End Get
            Set(ByVal value As Byte)
                Me("Status") = value
            End Set
        End Property

        Public Property FacilityID() As Integer
            Get
                Return CType(Me.GetValue("FacilityID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("FacilityID") = value
            End Set
        End Property

        Public Property Type() As Byte
            Get
                Return CType(Me.GetValue("Type"), Byte)
            End Get
            Set(ByVal value As Byte)
                Me("Type") = value
            End Set
        End Property
    End Class
End Class
