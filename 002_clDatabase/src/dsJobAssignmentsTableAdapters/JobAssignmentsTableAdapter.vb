' Ties the typed JobAssignments data table to the generic TableAdapterBase with a fixed table
' name, key, flag and column list, and adds no other members.
Option Strict Off
Option Explicit On

Namespace dsJobAssignmentsTableAdapters

    '''<summary>
    '''Represents the connection and commands used to retrieve and save the JobAssignments table.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class JobAssignmentsTableAdapter
        Inherits TableAdapterBase(Of dsJobAssignments.JobAssignmentsDataTable)

        Public Sub New()
            ' JobAssignmentID is key and first entry. Hour columns, Wk1Hours through Wk6Hours and
            ' the three unpaid hour totals, are Decimal, which allows fractional values.
            ' UnpaidDaysWorked and UnpaidBonusAmount are Int. Assignment, termination and deletion
            ' each carry their own user ID and DateTime columns.
            MyBase.New("JobAssignments", "JobAssignmentID", True, _
                "JobAssignmentID Int, EntityID Int, JobID Int, DateAssigned DateTime, IsActive Bit, " & _
                "JobPayGradeID Int, AssignUserID Int, TerminateUserID Int, DateTerminated DateTime, " & _
                "Comment VarChar, FacilityID Int, IsDeleted Bit, DeleteUserID Int, DateDeleted DateTime, " & _
                "IsTimesheet Bit, UnpaidDaysWorked Int, UnpaidHoursWorked Decimal, " & _
                "UnpaidOTHoursWorked Decimal, UnpaidBonusAmount Int, Wk1Hours Decimal, Wk2Hours Decimal, " & _
                "Wk3Hours Decimal, Wk4Hours Decimal, Wk5Hours Decimal, Wk6Hours Decimal, " & _
                "UnpaidBonusHoursWorked Decimal, PayrollComment VarChar, CreatedStationID Int")
        End Sub
    End Class

End Namespace
