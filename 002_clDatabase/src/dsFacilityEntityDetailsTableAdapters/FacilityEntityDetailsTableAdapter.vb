Option Strict Off
Option Explicit On

Namespace dsFacilityEntityDetailsTableAdapters

    '''<summary>
    '''Represents the connection and commands used to retrieve and save the FacilityEntityDetails table.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class FacilityEntityDetailsTableAdapter
        Inherits TableAdapterBase(Of dsFacilityEntityDetails.FacilityEntityDetailsDataTable)

        Public Sub New()
            MyBase.New("FacilityEntityDetails", "FacilityEntityDetailID", True, _
                "FacilityEntityDetailID Int, EntityID Int, FacilityID Int, DateLastPayroll DateTime")
        End Sub
    End Class

End Namespace
