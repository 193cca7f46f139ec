' Describes the AutoTransactions table to TableAdapterBase, which derives all of its SELECT,
' INSERT, UPDATE and DELETE commands from that description.
Option Strict Off
Option Explicit On

Namespace dsAutoTransactionsTableAdapters

    '''<summary>
    '''Represents the connection and commands used to retrieve and save the AutoTransactions table.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class AutoTransactionsTableAdapter
        Inherits TableAdapterBase(Of dsAutoTransactions.AutoTransactionsDataTable)

        Public Sub New()
            ' AutoTransactionID is an identity key, so inserts write the other 26 columns and
            ' re-read the row through SCOPE_IDENTITY(). The entry order fixes the SELECT column
            ' order.
            MyBase.New("AutoTransactions", "AutoTransactionID", True, _
                "AutoTransactionID Int, EntityID Int, Amount Int, IsActive Bit, DateAssigned DateTime, " & _
                "DateStart DateTime, DateEnd DateTime, DateLastApplied DateTime, Type Int, PeriodType Int, " & _
                "WeekStart Int, Comment VarChar, UserID Int, LastUpdateUserID Int, IsProrated Bit, " & _
                "SecEntityID Int, DateNextDue DateTime, FacilityID Int, IsRefunded Bit, TagID Int, " & _
                "DateDisabled DateTime, TotalAmount Int, ProcessingMethod Int, RestrictionID Int, " & _
                "PeriodLength Int, CollectionAmountThreshold Int, FixedRateDays TinyInt")
        End Sub
    End Class

End Namespace
