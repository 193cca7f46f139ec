Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet of the Contacts table, in the plain form of a DataSet designer file (the
'''columns follow the table's adapter and SQL). The shared parts are in TypedDataSets.vb.
'''</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class dsContacts
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New
        Me.DataSetName = "dsContacts"
        Me.Tables.Add(New ContactsDataTable())
    End Sub

    Public ReadOnly Property Contacts() As ContactsDataTable
        Get
            Return CType(Me.Tables("Contacts"), ContactsDataTable)
        End Get
    End Property

    Partial Public Class ContactsDataTable
        Inherits TypedDataTable(Of ContactsRow)

        Public Sub New()
            MyBase.New("Contacts")
            Me.AddColumn("ContactID", GetType(Integer), AllowNull:=False, Identity:=True)
            Me.AddColumn("EntityID", GetType(Integer), AllowNull:=False)
            Me.AddColumn("Title", GetType(String), AllowNull:=False, MaxLength:=50)
            Me.AddColumn("FirstName", GetType(String), AllowNull:=False, MaxLength:=50)
            Me.AddColumn("MiddleName", GetType(String), AllowNull:=False, MaxLength:=50)
            Me.AddColumn("LastName", GetType(String), AllowNull:=False, MaxLength:=50)
            Me.AddColumn("SurName", GetType(String), AllowNull:=False, MaxLength:=50)
            Me.AddColumn("HomePhone", GetType(String), AllowNull:=False, MaxLength:=50)
            Me.AddColumn("BusinessPhone", GetType(String), AllowNull:=False, MaxLength:=50)
            Me.AddColumn("BusinessFax", GetType(String), AllowNull:=False, MaxLength:=50)
            Me.AddColumn("CarPhone", GetType(String), AllowNull:=False, MaxLength:=50)
            Me.AddColumn("MobilePhone", GetType(String), AllowNull:=False, MaxLength:=50)
            Me.AddColumn("Pager", GetType(String), AllowNull:=False, MaxLength:=50)
            Me.AddColumn("Radio", GetType(String), AllowNull:=False, MaxLength:=50)
            Me.AddColumn("OtherPhone", GetType(String), AllowNull:=False, MaxLength:=50)
            Me.AddColumn("BusinessStreet", GetType(String), AllowNull:=False, MaxLength:=50)
            Me.AddColumn("BusinessCity", GetType(String), AllowNull:=False, MaxLength:=50)
            Me.AddColumn("BusinessState", GetType(String), AllowNull:=False, MaxLength:=50)
            Me.AddColumn("BusinessZIP", GetType(String), AllowNull:=False, MaxLength:=50)
            Me.AddColumn("HomeStreet", GetType(String), AllowNull:=False, MaxLength:=50)
            Me.AddColumn("HomeCity", GetType(String), AllowNull:=False, MaxLength:=50)
            Me.AddColumn("HomeState", GetType(String), AllowNull:=False, MaxLength:=50)
            Me.AddColumn("HomeZIP", GetType(String), AllowNull:=False, MaxLength:=50)
            Me.AddColumn("ShipStreet", GetType(String), AllowNull:=False, MaxLength:=50)
            Me.AddColumn("ShipCity", GetType(String), AllowNull:=False, MaxLength:=50)
            Me.AddColumn("ShipState", GetType(String), AllowNull:=False, MaxLength:=50)
            Me.AddColumn("ShipZIP", GetType(String), AllowNull:=False, MaxLength:=50)
            Me.AddColumn("Email", GetType(String), AllowNull:=False, MaxLength:=50)
            Me.AddColumn("WebSite", GetType(String), AllowNull:=False, MaxLength:=50)
            Me.AddColumn("IMAddress", GetType(String), AllowNull:=False, MaxLength:=50)
            Me.AddColumn("Type", GetType(Integer), AllowNull:=False)
            Me.AddColumn("IsActive", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("SupervisorName", GetType(String), AllowNull:=False, MaxLength:=100, DefaultValue:="")
            Me.AddColumn("Income", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("DateOfBirth", GetType(Date), AllowNull:=False)
            Me.AddColumn("GUIDRef", GetType(String), AllowNull:=False, MaxLength:=36)
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.Columns("ContactID")}
        End Sub

        Public Function NewContactsRow() As ContactsRow
            Return CType(Me.NewRow, ContactsRow)
        End Function

        Public Sub AddContactsRow(ByVal row As ContactsRow)
            Me.Rows.Add(row)
        End Sub

        Public Function FindByContactID(ByVal ContactID As Integer) As ContactsRow
            Return CType(Me.Rows.Find(New Object() {ContactID}), ContactsRow)
        End Function
    End Class

    Partial Public Class ContactsRow
        Inherits TypedDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property ContactID() As Integer
            Get
                Return CType(Me.GetValue("ContactID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("ContactID") = value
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

        Public Property Title() As String
            Get
                Return CType(Me.GetValue("Title"), String)
            End Get
            Set(ByVal value As String)
                Me("Title") = value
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

        Public Property MiddleName() As String
            Get
                Return CType(Me.GetValue("MiddleName"), String)
            End Get
            Set(ByVal value As String)
                Me("MiddleName") = value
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

        Public Property SurName() As String
            Get
                Return CType(Me.GetValue("SurName"), String)
            End Get
            Set(ByVal value As String)
                Me("SurName") = value
            End Set
        End Property

        Public Property HomePhone() As String
            Get
                Return CType(Me.GetValue("HomePhone"), String)
            End Get
            Set(ByVal value As String)
                Me("HomePhone") = value
            End Set
        End Property

        Public Property BusinessPhone() As String
            Get
                Return CType(Me.GetValue("BusinessPhone"), String)
            End Get
            Set(ByVal value As String)
                Me("BusinessPhone") = value
            End Set
        End Property

        Public Property BusinessFax() As String
            Get
                Return CType(Me.GetValue("BusinessFax"), String)
            End Get
            Set(ByVal value As String)
                Me("BusinessFax") = value
            End Set
        End Property

        Public Property CarPhone() As String
            Get
                Return CType(Me.GetValue("CarPhone"), String)
            End Get
            Set(ByVal value As String)
                Me("CarPhone") = value
            End Set
        End Property

        Public Property MobilePhone() As String
            Get
                Return CType(Me.GetValue("MobilePhone"), String)
            End Get
            Set(ByVal value As String)
                Me("MobilePhone") = value
            End Set
        End Property

        Public Property Pager() As String
            Get
                Return CType(Me.GetValue("Pager"), String)
            End Get
            Set(ByVal value As String)
                Me("Pager") = value
            End Set
        End Property

        Public Property Radio() As String
            Get
                Return CType(Me.GetValue("Radio"), String)
            End Get
            Set(ByVal value As String)
                Me("Radio") = value
            End Set
        End Property

        Public Property OtherPhone() As String
            Get
                Return CType(Me.GetValue("OtherPhone"), String)
            End Get
            Set(ByVal value As String)
                Me("OtherPhone") = value
            End Set
        End Property

        Public Property BusinessStreet() As String
            Get
                Return CType(Me.GetValue("BusinessStreet"), String)
            End Get
            Set(ByVal value As String)
                Me("BusinessStreet") = value
            End Set
        End Property

        Public Property BusinessCity() As String
            Get
                Return CType(Me.GetValue("BusinessCity"), String)
            End Get
            Set(ByVal value As String)
                Me("BusinessCity") = value
            End Set
        End Property

        Public Property BusinessState() As String
            Get
                Return CType(Me.GetValue("BusinessState"), String)
            End Get
            Set(ByVal value As String)
                Me("BusinessState") = value
            End Set
        End Property

        Public Property BusinessZIP() As String
            Get
                Return CType(Me.GetValue("BusinessZIP"), String)
            End Get
            Set(ByVal value As String)
                Me("BusinessZIP") = value
            End Set
        End Property

        Public Property HomeStreet() As String
            Get
                Return CType(Me.GetValue("HomeStreet"), String)
            End Get
            Set(ByVal value As String)
                Me("HomeStreet") = value
            End Set
        End Property

        Public Property HomeCity() As String
            Get
                Return CType(Me.GetValue("HomeCity"), String)
            End Get
            Set(ByVal value As String)
                Me("HomeCity") = value
            End Set
        End Property

        Public Property HomeState() As String
            Get
                Return CType(Me.GetValue("HomeState"), String)
            End Get
            Set(ByVal value As String)
                Me("HomeState") = value
            End Set
        End Property

        Public Property HomeZIP() As String
            Get
                Return CType(Me.GetValue("HomeZIP"), String)
            End Get
            Set(ByVal value As String)
                Me("HomeZIP") = value
            End Set
        End Property

        Public Property ShipStreet() As String
            Get
                Return CType(Me.GetValue("ShipStreet"), String)
            End Get
            Set(ByVal value As String)
                Me("ShipStreet") = value
            End Set
        End Property

        Public Property ShipCity() As String
            Get
                Return CType(Me.GetValue("ShipCity"), String)
            End Get
            Set(ByVal value As String)
                Me("ShipCity") = value
            End Set
        End Property

        Public Property ShipState() As String
            Get
                Return CType(Me.GetValue("ShipState"), String)
            End Get
            Set(ByVal value As String)
                Me("ShipState") = value
            End Set
        End Property

        Public Property ShipZIP() As String
            Get
                Return CType(Me.GetValue("ShipZIP"), String)
            End Get
            Set(ByVal value As String)
                Me("ShipZIP") = value
            End Set
        End Property

        Public Property Email() As String
            Get
                Return CType(Me.GetValue("Email"), String)
            End Get
            Set(ByVal value As String)
                Me("Email") = value
            End Set
        End Property

        Public Property WebSite() As String
            Get
                Return CType(Me.GetValue("WebSite"), String)
            End Get
            Set(ByVal value As String)
                Me("WebSite") = value
            End Set
        End Property

        Public Property IMAddress() As String
            Get
                Return CType(Me.GetValue("IMAddress"), String)
            End Get
            Set(ByVal value As String)
                Me("IMAddress") = value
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

        Public Property IsActive() As Boolean
            Get
                Return CType(Me.GetValue("IsActive"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IsActive") = value
            End Set
        End Property

        Public Property SupervisorName() As String
            Get
                Return CType(Me.GetValue("SupervisorName"), String)
            End Get
            Set(ByVal value As String)
                Me("SupervisorName") = value
            End Set
        End Property

        Public Property Income() As Integer
            Get
                Return CType(Me.GetValue("Income"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Income") = value
            End Set
        End Property

        Public Property DateOfBirth() As Date
            Get
                Return CType(Me.GetValue("DateOfBirth"), Date)
            End Get
            Set(ByVal value As Date)
                Me("DateOfBirth") = value
            End Set
        End Property

        Public Property GUIDRef() As String
            Get
                Return CType(Me.GetValue("GUIDRef"), String)
            End Get
            Set(ByVal value As String)
                Me("GUIDRef") = value
            End Set
        End Property
    End Class
End Class
