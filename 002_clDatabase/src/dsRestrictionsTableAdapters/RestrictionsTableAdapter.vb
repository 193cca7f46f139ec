' Ties the typed Restrictions data table to the generic TableAdapterBase through one fixed
' constructor call and adds no other members.
Option Strict Off
Option Explicit On

Namespace dsRestrictionsTableAdapters

    '''<summary>
    '''Represents the connection and commands used to retrieve and save the Restrictions table.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class RestrictionsTableAdapter
        Inherits TableAdapterBase(Of dsRestrictions.RestrictionsDataTable)

        Public Sub New()
            ' RestrictionID is key and first entry. Weekdays are spelled out as seven IsActive
            ' columns and seven AutoPost columns, Monday first, each a Bit. AutoPostEnabled is a
            ' separate Bit. AlternatePostTime is DateTime and sits beside the Bit
            ' UseAlternatePostTime. AutoBillingFundAmount and AutoBillingFundFrequency are Int,
            ' and PrimaryBankAccount and PrimarySavingsAccount are Int as well.
            MyBase.New("Restrictions", "RestrictionID", True, _
                "RestrictionID Int, Name VarChar, IsActive Bit, IsPretax Bit, IsAutoRemove Bit, " & _
                "IsAutoAssign Bit, ManualAssignDays Int, IsManualAssign Bit, PeriodType Int, " & _
                "Comment VarChar, IsScanReject Bit, IsActiveMonday Bit, IsActiveTuesday Bit, " & _
                "IsActiveWednesday Bit, IsActiveThursday Bit, IsActiveFriday Bit, IsActiveSaturday Bit, " & _
                "IsActiveSunday Bit, PriceListID Int, CustomerSiteID Int, NoMoneyReceipts Bit, " & _
                "AutoPostMonday Bit, AutoPostTuesday Bit, AutoPostWednesday Bit, AutoPostThursday Bit, " & _
                "AutoPostFriday Bit, AutoPostSaturday Bit, AutoPostSunday Bit, AutoPostEnabled Bit, " & _
                "TransactionalRestriction Bit, PrimaryBankAccount Int, PrimarySavingsAccount Int, " & _
                "IsOverridable Bit, PostOnlyItemsWithin Bit, NoCommunication Bit, AutoBillingFundID Int, " & _
                "AutoBillingFundAmount Int, AutoBillingFundComment VarChar, AutoBillingFundFrequency Int, " & _
                "NoWebOrders Bit, RemoveOnRelease Bit, NoVideoCommunication Bit, VendingOnly Bit, " & _
                "NoVending Bit, FacilityID Int, UseAlternatePostTime Bit, AlternatePostTime DateTime, " & _
                "PriorityLvl Int, ExcludeFromKioskMenu Bit")
        End Sub
    End Class

End Namespace
