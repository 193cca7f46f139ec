Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet of the Facilities table, in the plain form of a DataSet designer file (the
'''columns follow the table's adapter and SQL). The shared parts are in TypedDataSets.vb.
'''</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class dsFacilities
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New
        Me.DataSetName = "dsFacilities"
        Me.Tables.Add(New FacilitiesDataTable())
    End Sub

    Public ReadOnly Property Facilities() As FacilitiesDataTable
        Get
            Return CType(Me.Tables("Facilities"), FacilitiesDataTable)
        End Get
    End Property

    Partial Public Class FacilitiesDataTable
        Inherits TypedDataTable(Of FacilitiesRow)

        Public Sub New()
            MyBase.New("Facilities")
            Me.AddColumn("FacilityID", GetType(Integer), AllowNull:=False, Identity:=True)
            Me.AddColumn("Name", GetType(String), AllowNull:=False, MaxLength:=50)
            Me.AddColumn("IsActive", GetType(Boolean), AllowNull:=False)
            Me.AddColumn("AllowedUserID", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("FacilityCode", GetType(String), AllowNull:=False, MaxLength:=255, DefaultValue:="")
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.Columns("FacilityID")}
        End Sub

        Public Function NewFacilitiesRow() As FacilitiesRow
            Return CType(Me.NewRow, FacilitiesRow)
        End Function

        Public Sub AddFacilitiesRow(ByVal row As FacilitiesRow)
            Me.Rows.Add(row)
        End Sub

        Public Function FindByFacilityID(ByVal FacilityID As Integer) As FacilitiesRow
            Return CType(Me.Rows.Find(New Object() {FacilityID}), FacilitiesRow)
        End Function
    End Class

    Partial Public Class FacilitiesRow
        Inherits TypedDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property FacilityID() As Integer
            Get
                Return CType(Me.GetValue("FacilityID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("FacilityID") = value
            End Set
        End Property

        Public Property Name() As String
            Get
                Return CType(Me.GetValue("Name"), String)
            End Get
            Set(ByVal value As String)
                Me("Name") = value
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

        Public Property AllowedUserID() As Integer
            Get
                Return CType(Me.GetValue("AllowedUserID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("AllowedUserID") = value
            End Set
        End Property

        Public Property FacilityCode() As String
            Get
                Return CType(Me.GetValue("FacilityCode"), String)
            End Get
            Set(ByVal value As String)
                Me("FacilityCode") = value
            End Set
        End Property
    End Class
End Class
