Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet of the RestrictionOverrides table, in the plain form of a DataSet designer file (the
'''columns follow the table's adapter and SQL). The shared parts are in TypedDataSets.vb.
'''</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class dsRestrictionOverrides
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New
        Me.DataSetName = "dsRestrictionOverrides"
        Me.Tables.Add(New RestrictionOverridesDataTable())
    End Sub

    Public ReadOnly Property RestrictionOverrides() As RestrictionOverridesDataTable
        Get
            Return CType(Me.Tables("RestrictionOverrides"), RestrictionOverridesDataTable)
        End Get
    End Property

    Partial Public Class RestrictionOverridesDataTable
        Inherits TypedDataTable(Of RestrictionOverridesRow)

        Public Sub New()
            MyBase.New("RestrictionOverrides")
            Me.AddColumn("RestrictionOverrideID", GetType(Integer), AllowNull:=False, Identity:=True)
            Me.AddColumn("OverrideRestrictionID", GetType(Integer), AllowNull:=False)
            Me.AddColumn("OverriddenRestrictionID", GetType(Integer), AllowNull:=False)
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.Columns("RestrictionOverrideID")}
        End Sub

        Public Function NewRestrictionOverridesRow() As RestrictionOverridesRow
            Return CType(Me.NewRow, RestrictionOverridesRow)
        End Function

        Public Sub AddRestrictionOverridesRow(ByVal row As RestrictionOverridesRow)
            Me.Rows.Add(row)
        End Sub
    End Class

    Partial Public Class RestrictionOverridesRow
        Inherits TypedDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property RestrictionOverrideID() As Integer
            Get
                Return CType(Me.GetValue("RestrictionOverrideID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("RestrictionOverrideID") = value
            End Set
        End Property

        Public Property OverrideRestrictionID() As Integer
            Get
                Return CType(Me.GetValue("OverrideRestrictionID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("OverrideRestrictionID") = value
            End Set
        End Property

        Public Property OverriddenRestrictionID() As Integer
            Get
                Return CType(Me.GetValue("OverriddenRestrictionID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("OverriddenRestrictionID") = value
            End Set
        End Property
    End Class
End Class
