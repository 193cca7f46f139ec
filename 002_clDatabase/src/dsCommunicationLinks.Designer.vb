Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet of the CommunicationLinks table, in the plain form of a DataSet designer file (the
'''columns follow the table's adapter and SQL). The shared parts are in TypedDataSets.vb.
'''</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class dsCommunicationLinks
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New
        Me.DataSetName = "dsCommunicationLinks"
        Me.Tables.Add(New CommunicationLinksDataTable())
    End Sub

    Public ReadOnly Property CommunicationLinks() As CommunicationLinksDataTable
        Get
            Return CType(Me.Tables("CommunicationLinks"), CommunicationLinksDataTable)
        End Get
    End Property

    Partial Public Class CommunicationLinksDataTable
        Inherits TypedDataTable(Of CommunicationLinksRow)

        Public Sub New()
            MyBase.New("CommunicationLinks")
            Me.AddColumn("CommunicationLinkID", GetType(Integer), AllowNull:=False, Identity:=True)
            Me.AddColumn("ResidentEntityID", GetType(Integer), AllowNull:=False)
            Me.AddColumn("ContactEntityID", GetType(Integer), AllowNull:=False)
            Me.AddColumn("IsEmailAllowed", GetType(Boolean), AllowNull:=False)
            Me.AddColumn("IsActive", GetType(Boolean), AllowNull:=False)
            Me.AddColumn("ContactType", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("VisitorID", GetType(Integer))
            Me.AddColumn("Relation", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.Columns("CommunicationLinkID")}
        End Sub

        Public Function NewCommunicationLinksRow() As CommunicationLinksRow
            Return CType(Me.NewRow, CommunicationLinksRow)
        End Function

        Public Sub AddCommunicationLinksRow(ByVal row As CommunicationLinksRow)
            Me.Rows.Add(row)
        End Sub
    End Class

    Partial Public Class CommunicationLinksRow
        Inherits TypedDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property CommunicationLinkID() As Integer
            Get
                Return CType(Me.GetValue("CommunicationLinkID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("CommunicationLinkID") = value
            End Set
        End Property

        Public Property ResidentEntityID() As Integer
            Get
                Return CType(Me.GetValue("ResidentEntityID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("ResidentEntityID") = value
            End Set
        End Property

        Public Property ContactEntityID() As Integer
            Get
                Return CType(Me.GetValue("ContactEntityID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("ContactEntityID") = value
            End Set
        End Property

        Public Property IsEmailAllowed() As Boolean
            Get
                Return CType(Me.GetValue("IsEmailAllowed"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IsEmailAllowed") = value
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

        Public Property ContactType() As Integer
            Get
                Return CType(Me.GetValue("ContactType"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("ContactType") = value
            End Set
        End Property

        Public Property VisitorID() As Integer
            Get
                Return CType(Me.GetValue("VisitorID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("VisitorID") = value
            End Set
        End Property

        Public Property Relation() As Integer
            Get
                Return CType(Me.GetValue("Relation"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Relation") = value
            End Set
        End Property
    End Class
End Class
