Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet of the PreBookings table, in the plain form of a DataSet designer file (the
'''columns follow the table's adapter and SQL). The shared parts are in TypedDataSets.vb.
'''</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class dsPreBookings
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New
        Me.DataSetName = "dsPreBookings"
        Me.Tables.Add(New PreBookingsDataTable())
    End Sub

    Public ReadOnly Property PreBookings() As PreBookingsDataTable
        Get
            Return CType(Me.Tables("PreBookings"), PreBookingsDataTable)
        End Get
    End Property

    Partial Public Class PreBookingsDataTable
        Inherits TypedDataTable(Of PreBookingsRow)

        Public Sub New()
            MyBase.New("PreBookings")
            Me.AddColumn("PreBookingID", GetType(Integer), AllowNull:=False, Identity:=True)
            Me.AddColumn("FirstName", GetType(String), AllowNull:=False, MaxLength:=50)
            Me.AddColumn("MiddleName", GetType(String), AllowNull:=False, MaxLength:=50)
            Me.AddColumn("LastName", GetType(String), AllowNull:=False, MaxLength:=50)
            Me.AddColumn("Suffix", GetType(String), AllowNull:=False, MaxLength:=50)
            Me.AddColumn("DateOfBirth", GetType(Date), AllowNull:=False)
            Me.AddColumn("Status", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("DateCreated", GetType(Date), AllowNull:=False)
            Me.AddColumn("ID", GetType(String), AllowNull:=False, MaxLength:=20)
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.Columns("PreBookingID")}
        End Sub

        Public Function NewPreBookingsRow() As PreBookingsRow
            Return CType(Me.NewRow, PreBookingsRow)
        End Function

        Public Sub AddPreBookingsRow(ByVal row As PreBookingsRow)
            Me.Rows.Add(row)
        End Sub

        Public Function FindByPreBookingID(ByVal PreBookingID As Integer) As PreBookingsRow
            Return CType(Me.Rows.Find(New Object() {PreBookingID}), PreBookingsRow)
        End Function
    End Class

    Partial Public Class PreBookingsRow
        Inherits TypedDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property PreBookingID() As Integer
            Get
                Return CType(Me.GetValue("PreBookingID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("PreBookingID") = value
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

        Public Property Suffix() As String
            Get
                Return CType(Me.GetValue("Suffix"), String)
            End Get
            Set(ByVal value As String)
                Me("Suffix") = value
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

        Public Property Status() As Integer
            Get
                Return CType(Me.GetValue("Status"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("Status") = value
            End Set
        End Property

        Public Property DateCreated() As Date
            Get
                Return CType(Me.GetValue("DateCreated"), Date)
            End Get
            Set(ByVal value As Date)
                Me("DateCreated") = value
            End Set
        End Property

        Public Property ID() As String
            Get
                Return CType(Me.GetValue("ID"), String)
            End Get
            Set(ByVal value As String)
                Me("ID") = value
            End Set
        End Property
    End Class
End Class
