Option Strict Off
Option Explicit On

'''<summary>
'''Typed DataSet of the Restrictions table, in the plain form of a DataSet designer file (the
'''columns follow the table's adapter and SQL). The shared parts are in TypedDataSets.vb.
'''</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class dsRestrictions
    Inherits Global.System.Data.DataSet

    Public Sub New()
        MyBase.New
        Me.DataSetName = "dsRestrictions"
        Me.Tables.Add(New RestrictionsDataTable())
    End Sub

    Public ReadOnly Property Restrictions() As RestrictionsDataTable
        Get
            Return CType(Me.Tables("Restrictions"), RestrictionsDataTable)
        End Get
    End Property

    Partial Public Class RestrictionsDataTable
        Inherits TypedDataTable(Of RestrictionsRow)

        Public Sub New()
            MyBase.New("Restrictions")
            Me.AddColumn("RestrictionID", GetType(Integer), AllowNull:=False, Identity:=True)
            Me.AddColumn("Name", GetType(String), AllowNull:=False, MaxLength:=50)
            Me.AddColumn("IsActive", GetType(Boolean), AllowNull:=False)
            Me.AddColumn("IsPretax", GetType(Boolean), AllowNull:=False)
            Me.AddColumn("IsAutoRemove", GetType(Boolean), AllowNull:=False)
            Me.AddColumn("IsAutoAssign", GetType(Boolean), AllowNull:=False)
            Me.AddColumn("ManualAssignDays", GetType(Integer), AllowNull:=False)
            Me.AddColumn("IsManualAssign", GetType(Boolean), AllowNull:=False)
            Me.AddColumn("PeriodType", GetType(Integer), AllowNull:=False)
            Me.AddColumn("Comment", GetType(String), AllowNull:=False, MaxLength:=2000)
            Me.AddColumn("IsScanReject", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("IsActiveMonday", GetType(Boolean), AllowNull:=False, DefaultValue:=True)
            Me.AddColumn("IsActiveTuesday", GetType(Boolean), AllowNull:=False, DefaultValue:=True)
            Me.AddColumn("IsActiveWednesday", GetType(Boolean), AllowNull:=False, DefaultValue:=True)
            Me.AddColumn("IsActiveThursday", GetType(Boolean), AllowNull:=False, DefaultValue:=True)
            Me.AddColumn("IsActiveFriday", GetType(Boolean), AllowNull:=False, DefaultValue:=True)
            Me.AddColumn("IsActiveSaturday", GetType(Boolean), AllowNull:=False, DefaultValue:=True)
            Me.AddColumn("IsActiveSunday", GetType(Boolean), AllowNull:=False, DefaultValue:=True)
            Me.AddColumn("PriceListID", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("CustomerSiteID", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("NoMoneyReceipts", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("AutoPostMonday", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("AutoPostTuesday", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("AutoPostWednesday", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("AutoPostThursday", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("AutoPostFriday", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("AutoPostSaturday", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("AutoPostSunday", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("AutoPostEnabled", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("TransactionalRestriction", GetType(Boolean), AllowNull:=False, DefaultValue:=True)
            Me.AddColumn("PrimaryBankAccount", GetType(Integer))
            Me.AddColumn("PrimarySavingsAccount", GetType(Integer))
            Me.AddColumn("IsOverridable", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("PostOnlyItemsWithin", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("NoCommunication", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("AutoBillingFundID", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("AutoBillingFundAmount", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("AutoBillingFundComment", GetType(String), AllowNull:=False, MaxLength:=100, DefaultValue:="")
            Me.AddColumn("AutoBillingFundFrequency", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("NoWebOrders", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("RemoveOnRelease", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("NoVideoCommunication", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("VendingOnly", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("NoVending", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.AddColumn("FacilityID", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("UseAlternatePostTime", GetType(Boolean))
            Me.AddColumn("AlternatePostTime", GetType(Date))
            Me.AddColumn("PriorityLvl", GetType(Integer), AllowNull:=False, DefaultValue:=0)
            Me.AddColumn("ExcludeFromKioskMenu", GetType(Boolean), AllowNull:=False, DefaultValue:=False)
            Me.PrimaryKey = New Global.System.Data.DataColumn() {Me.Columns("RestrictionID")}
        End Sub

        Public Function NewRestrictionsRow() As RestrictionsRow
            Return CType(Me.NewRow, RestrictionsRow)
        End Function

        Public Sub AddRestrictionsRow(ByVal row As RestrictionsRow)
            Me.Rows.Add(row)
        End Sub

        Public Function FindByRestrictionID(ByVal RestrictionID As Integer) As RestrictionsRow
            Return CType(Me.Rows.Find(New Object() {RestrictionID}), RestrictionsRow)
        End Function
    End Class

    Partial Public Class RestrictionsRow
        Inherits TypedDataRow

        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
        End Sub

        Public Property RestrictionID() As Integer
            Get
                Return CType(Me.GetValue("RestrictionID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("RestrictionID") = value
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

        Public Property IsPretax() As Boolean
            Get
                Return CType(Me.GetValue("IsPretax"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IsPretax") = value
            End Set
        End Property

        Public Property IsAutoRemove() As Boolean
            Get
                Return CType(Me.GetValue("IsAutoRemove"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IsAutoRemove") = value
            End Set
        End Property

        Public Property IsAutoAssign() As Boolean
            Get
                Return CType(Me.GetValue("IsAutoAssign"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IsAutoAssign") = value
            End Set
        End Property

        Public Property ManualAssignDays() As Integer
            Get
                Return CType(Me.GetValue("ManualAssignDays"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("ManualAssignDays") = value
            End Set
        End Property

        Public Property IsManualAssign() As Boolean
            Get
                Return CType(Me.GetValue("IsManualAssign"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IsManualAssign") = value
            End Set
        End Property

        Public Property PeriodType() As Integer
            Get
                Return CType(Me.GetValue("PeriodType"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("PeriodType") = value
            End Set
        End Property

        Public Property Comment() As String
            Get
                Return CType(Me.GetValue("Comment"), String)
            End Get
            Set(ByVal value As String)
                Me("Comment") = value
            End Set
        End Property

        Public Property IsScanReject() As Boolean
            Get
                Return CType(Me.GetValue("IsScanReject"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IsScanReject") = value
            End Set
        End Property

        Public Property IsActiveMonday() As Boolean
            Get
                Return CType(Me.GetValue("IsActiveMonday"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IsActiveMonday") = value
            End Set
        End Property

        Public Property IsActiveTuesday() As Boolean
            Get
                Return CType(Me.GetValue("IsActiveTuesday"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IsActiveTuesday") = value
            End Set
        End Property

        Public Property IsActiveWednesday() As Boolean
            Get
                Return CType(Me.GetValue("IsActiveWednesday"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IsActiveWednesday") = value
            End Set
        End Property

        Public Property IsActiveThursday() As Boolean
            Get
                Return CType(Me.GetValue("IsActiveThursday"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IsActiveThursday") = value
            End Set
        End Property

        Public Property IsActiveFriday() As Boolean
            Get
                Return CType(Me.GetValue("IsActiveFriday"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IsActiveFriday") = value
            End Set
        End Property

        Public Property IsActiveSaturday() As Boolean
            Get
                Return CType(Me.GetValue("IsActiveSaturday"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IsActiveSaturday") = value
            End Set
        End Property

        Public Property IsActiveSunday() As Boolean
            Get
                Return CType(Me.GetValue("IsActiveSunday"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IsActiveSunday") = value
            End Set
        End Property

        Public Property PriceListID() As Integer
            Get
                Return CType(Me.GetValue("PriceListID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("PriceListID") = value
            End Set
        End Property

        Public Property CustomerSiteID() As Integer
            Get
                Return CType(Me.GetValue("CustomerSiteID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("CustomerSiteID") = value
            End Set
        End Property

        Public Property NoMoneyReceipts() As Boolean
            Get
                Return CType(Me.GetValue("NoMoneyReceipts"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("NoMoneyReceipts") = value
            End Set
        End Property

        Public Property AutoPostMonday() As Boolean
            Get
                Return CType(Me.GetValue("AutoPostMonday"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("AutoPostMonday") = value
            End Set
        End Property

        Public Property AutoPostTuesday() As Boolean
            Get
                Return CType(Me.GetValue("AutoPostTuesday"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("AutoPostTuesday") = value
            End Set
        End Property

        Public Property AutoPostWednesday() As Boolean
            Get
                Return CType(Me.GetValue("AutoPostWednesday"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("AutoPostWednesday") = value
            End Set
        End Property

        Public Property AutoPostThursday() As Boolean
            Get
                Return CType(Me.GetValue("AutoPostThursday"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("AutoPostThursday") = value
            End Set
        End Property

        Public Property AutoPostFriday() As Boolean
            Get
                Return CType(Me.GetValue("AutoPostFriday"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("AutoPostFriday") = value
            End Set
        End Property

        Public Property AutoPostSaturday() As Boolean
            Get
                Return CType(Me.GetValue("AutoPostSaturday"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("AutoPostSaturday") = value
            End Set
        End Property

        Public Property AutoPostSunday() As Boolean
            Get
                Return CType(Me.GetValue("AutoPostSunday"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("AutoPostSunday") = value
            End Set
        End Property

        Public Property AutoPostEnabled() As Boolean
            Get
                Return CType(Me.GetValue("AutoPostEnabled"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("AutoPostEnabled") = value
            End Set
        End Property

        Public Property TransactionalRestriction() As Boolean
            Get
                Return CType(Me.GetValue("TransactionalRestriction"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("TransactionalRestriction") = value
            End Set
        End Property

        Public Property IsOverridable() As Boolean
            Get
                Return CType(Me.GetValue("IsOverridable"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("IsOverridable") = value
            End Set
        End Property

        Public Property PostOnlyItemsWithin() As Boolean
            Get
                Return CType(Me.GetValue("PostOnlyItemsWithin"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("PostOnlyItemsWithin") = value
            End Set
        End Property

        Public Property NoCommunication() As Boolean
            Get
                Return CType(Me.GetValue("NoCommunication"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("NoCommunication") = value
            End Set
        End Property

        Public Property AutoBillingFundID() As Integer
            Get
                Return CType(Me.GetValue("AutoBillingFundID"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("AutoBillingFundID") = value
            End Set
        End Property

        Public Property AutoBillingFundAmount() As Integer
            Get
                Return CType(Me.GetValue("AutoBillingFundAmount"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("AutoBillingFundAmount") = value
            End Set
        End Property

        Public Property AutoBillingFundComment() As String
            Get
                Return CType(Me.GetValue("AutoBillingFundComment"), String)
            End Get
            Set(ByVal value As String)
                Me("AutoBillingFundComment") = value
            End Set
        End Property

        Public Property AutoBillingFundFrequency() As Integer
            Get
                Return CType(Me.GetValue("AutoBillingFundFrequency"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("AutoBillingFundFrequency") = value
            End Set
        End Property

        Public Property NoWebOrders() As Boolean
            Get
                Return CType(Me.GetValue("NoWebOrders"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("NoWebOrders") = value
            End Set
        End Property

        Public Property RemoveOnRelease() As Boolean
            Get
                Return CType(Me.GetValue("RemoveOnRelease"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("RemoveOnRelease") = value
            End Set
        End Property

        Public Property NoVideoCommunication() As Boolean
            Get
                Return CType(Me.GetValue("NoVideoCommunication"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("NoVideoCommunication") = value
            End Set
        End Property

        Public Property VendingOnly() As Boolean
            Get
                Return CType(Me.GetValue("VendingOnly"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("VendingOnly") = value
            End Set
        End Property

        Public Property NoVending() As Boolean
            Get
                Return CType(Me.GetValue("NoVending"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("NoVending") = value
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

        Public Property UseAlternatePostTime() As Boolean
            Get
                Return CType(Me.GetValue("UseAlternatePostTime"), Boolean)
            End Get
            Set(ByVal value As Boolean)
                Me("UseAlternatePostTime") = value
            End Set
        End Property

        Public Property AlternatePostTime() As Date
            Get
                Return CType(Me.GetValue("AlternatePostTime"), Date)
            End Get
            Set(ByVal value As Date)
                Me("AlternatePostTime") = value
            End Set
        End Property

        Public Property PriorityLvl() As Integer
            Get
                Return CType(Me.GetValue("PriorityLvl"), Integer)
            End Get
            Set(ByVal value As Integer)
                Me("PriorityLvl") = value
            End Set
        End Property
    End Class
End Class
