Option Strict Off
Option Explicit On

Namespace dsUserGroupAssignmentsTableAdapters

    '''<summary>
    '''Represents the connection and commands used to retrieve and save the UserGroupAssignments table.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class UserGroupAssignmentsTableAdapter
        Inherits TableAdapterBase(Of dsUserGroupAssignments.UserGroupAssignmentsDataTable)

        Public Sub New()
            MyBase.New("UserGroupAssignments", "GroupAssignmentID", True, _
                "GroupAssignmentID Int, UserID Int, GroupID Int")
        End Sub
    End Class

End Namespace
