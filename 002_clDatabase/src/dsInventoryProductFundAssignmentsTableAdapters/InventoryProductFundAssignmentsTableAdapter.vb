Option Strict Off
Option Explicit On

Namespace dsInventoryProductFundAssignmentsTableAdapters

    '''<summary>
    '''Represents the connection and commands used to retrieve and save the InventoryProductFundAssignments table.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class InventoryProductFundAssignmentsTableAdapter
        Inherits TableAdapterBase(Of dsInventoryProductFundAssignments.InventoryProductFundAssignmentsDataTable)

        Public Sub New()
            MyBase.New("InventoryProductFundAssignments", "InventoryProductFundAssignmentID", True, _
                "InventoryProductFundAssignmentID Int, FundID Int, InventoryProductID Int, FacilityID Int")
        End Sub
    End Class

End Namespace
