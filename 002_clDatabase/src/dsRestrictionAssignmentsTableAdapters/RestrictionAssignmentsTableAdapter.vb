' Ties the typed RestrictionAssignments data table to the generic TableAdapterBase through one
' fixed constructor call.
Option Strict Off
Option Explicit On

Namespace dsRestrictionAssignmentsTableAdapters

    '''<summary>
    '''Represents the connection and commands used to retrieve and save the RestrictionAssignments table.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class RestrictionAssignmentsTableAdapter
        Inherits TableAdapterBase(Of dsRestrictionAssignments.RestrictionAssignmentsDataTable)

        Public Sub New()
            ' RestrictionAssignmentID is key and first entry. DateRemove and RemovedOn are
            ' distinct DateTime columns, alongside IsAutoRemove Bit and RemovedByUserID Int.
            MyBase.New("RestrictionAssignments", "RestrictionAssignmentID", True, _
                "RestrictionAssignmentID Int, RestrictionID Int, EntityID Int, UserID Int, " & _
                "DateAssigned DateTime, DateRemove DateTime, IsAutoRemove Bit, Comment VarChar, " & _
                "RemovedOn DateTime, RemovedByUserID Int")
        End Sub
    End Class

End Namespace
