Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet of the PropertyGroup table, in the plain form of a DataSet designer file (the
'''columns follow the table's adapter and SQL). The shared parts are in TypedDataSets.vb.
'''</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class dsPropertyGroup
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New
        Me.DataSetName = "dsPropertyGroup"
        Me.Tables.Add(New PropertyGroupDataTable())
    End Sub

    Public ReadOnly Property PropertyGroup() As PropertyGroupDataTable
        Get
            Return CType(Me.Tables("PropertyGroup"), PropertyGroupDataTable)
        End Get
    End Property

    Partial Public Class PropertyGroupDataTable
        Inherits TypedDataTable(Of PropertyGroupRow)

        Public Sub New()
            MyBase.New("PropertyGroup")
            Me.AddColumn("PropertyGroupID", GetType(Integer), AllowNull:=False, Identity:=True)
            Me.AddColumn("GroupName", GetType(String), AllowNull:=False, MaxLength:=100)
            Me.AddColumn("IsActive", GetType(Boolean), AllowNull:=False)
            Me.AddColumn("AllowDuplicates", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("PreBuiltLocations", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("IsZeroValueUponAssign", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("IsGivenResidentOnRelease", GetType(Boolean), AllowNull:=False, DefaultValue:=True)
            Me.AddColumn("ReplacementDays", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("IsFacilityProvided", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("IsInventoryTracked", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("ReturnPropertyGroupID", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.Columns("PropertyGroupID")}
        End Sub

        Public Function NewPropertyGroupRow() As PropertyGroupRow
            Return CType(Me.NewRow, PropertyGroupRow)
        End Function

        Public Sub AddPropertyGroupRow(ByVal row As PropertyGroupRow)
            Me.Rows.Add(row)
        End Sub
    End Class

    Partial Public Class PropertyGroupRow
        Inherits TypedDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property PropertyGroupID() As Integer
            Get
                Return CType(Me.GetValue("PropertyGroupID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("PropertyGroupID") = value
            End Set
        End Property

        Public Property GroupName() As String
            Get
                Return CType(Me.GetValue("GroupName"), String)
            End Get
            Set(ByVal value As String)
                Me("GroupName") = value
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

        Public Property AllowDuplicates() As Boolean
            Get
                Return CType(Me.GetValue("AllowDuplicates"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("AllowDuplicates") = value
            End Set
        End Property

        Public Property PreBuiltLocations() As Boolean
            Get
                Return CType(Me.GetValue("PreBuiltLocations"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("PreBuiltLocations") = value
            End Set
        End Property

        Public Property IsZeroValueUponAssign() As Boolean
            Get
                Return CType(Me.GetValue("IsZeroValueUponAssign"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IsZeroValueUponAssign") = value
            End Set
        End Property

        Public Property IsGivenResidentOnRelease() As Boolean
            Get
                Return CType(Me.GetValue("IsGivenResidentOnRelease"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IsGivenResidentOnRelease") = value
            End Set
        End Property

        Public Property ReplacementDays() As Integer
            Get
                Return CType(Me.GetValue("ReplacementDays"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("ReplacementDays") = value
            End Set
        End Property

        Public Property IsFacilityProvided() As Boolean
            Get
                Return CType(Me.GetValue("IsFacilityProvided"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IsFacilityProvided") = value
            End Set
        End Property

        Public Property IsInventoryTracked() As Boolean
            Get
                Return CType(Me.GetValue("IsInventoryTracked"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IsInventoryTracked") = value
            End Set
        End Property

        Public Property ReturnPropertyGroupID() As Integer
            Get
                Return CType(Me.GetValue("ReturnPropertyGroupID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("ReturnPropertyGroupID") = value
            End Set
        End Property
    End Class
End Class
