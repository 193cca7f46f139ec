' Ties the typed PayrollDetails data table to the generic TableAdapterBase through one fixed
' constructor call and adds no other members.
Option Strict Off
Option Explicit On

Namespace dsPayrollDetailsTableAdapters

    '''<summary>
    '''Represents the connection and commands used to retrieve and save the PayrollDetails table.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class PayrollDetailsTableAdapter
        Inherits TableAdapterBase(Of dsPayrollDetails.PayrollDetailsDataTable)

        Public Sub New()
            ' PayrollDetailID is key and first entry. Every hours column, including Wk1Hours to
            ' Wk6Hours, is Decimal, while every rate column and BonusAmount is Int. The Wk hour
            ' columns use the same names and type as in the JobAssignments list.
            MyBase.New("PayrollDetails", "PayrollDetailID", True, _
                "PayrollDetailID Int, TransactionID Int, PayPeriodStartDate DateTime, " & _
                "PayPeriodEndDate DateTime, MonthlyRate Int, DaysPaid Int, DailyRate Int, HoursPaid Decimal, " & _
                "HourlyRate Int, OTHoursPaid Decimal, OTHourlyRate Int, BonusHoursPaid Decimal, " & _
                "BonusHourlyRate Int, BonusAmount Int, Wk1Hours Decimal, Wk2Hours Decimal, Wk3Hours Decimal, " & _
                "Wk4Hours Decimal, Wk5Hours Decimal, Wk6Hours Decimal, Comment VarChar")
        End Sub
    End Class

End Namespace
