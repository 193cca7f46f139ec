' Ties the typed PaymentPlans data table to the generic TableAdapterBase through one fixed
' constructor call.
Option Strict Off
Option Explicit On

Namespace dsPaymentPlansTableAdapters

    '''<summary>
    '''Represents the connection and commands used to retrieve and save the PaymentPlans table.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class PaymentPlansTableAdapter
        Inherits TableAdapterBase(Of dsPaymentPlans.PaymentPlansDataTable)

        Public Sub New()
            ' PaymentPlanID is key and first entry. PaymentAmount and InitialDebtAmount are Int,
            ' and DayDue is an Int held apart from the DateTime NextDueDate. AgreementFormGUID and
            ' GUIDRef are VarChar rather than UniqueIdentifier.
            MyBase.New("PaymentPlans", "PaymentPlanID", True, _
                "PaymentPlanID Int, DatePosted DateTime, UserOpened Int, EntityID Int, " & _
                "AgreementFormGUID VarChar, DatePlanStart DateTime, Comment VarChar, PaymentAmount Int, " & _
                "DayDue Int, IsActive Bit, IsConfirmed Bit, DateClosed DateTime, UserClosed Int, " & _
                "InmateContactID Int, EmployerContactID Int, InitialDebtAmount Int, GUIDRef VarChar, " & _
                "NextDueDate DateTime")
        End Sub
    End Class

End Namespace
