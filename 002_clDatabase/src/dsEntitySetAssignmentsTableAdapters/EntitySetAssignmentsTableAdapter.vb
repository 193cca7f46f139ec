Option Strict Off
Option Explicit On

Namespace dsEntitySetAssignmentsTableAdapters

    '''<summary>
    '''Represents the connection and commands used to retrieve and save the EntitySetAssignments table.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class EntitySetAssignmentsTableAdapter
        Inherits TableAdapterBase(Of dsEntitySetAssignments.EntitySetAssignmentsDataTable)

        Public Sub New()
            MyBase.New("EntitySetAssignments", "EntitySetAssignmentID", True, _
                "EntitySetAssignmentID Int, EntityID Int, EntitySetID Int")
        End Sub
    End Class

End Namespace
