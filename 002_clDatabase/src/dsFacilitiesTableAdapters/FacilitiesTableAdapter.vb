Option Strict Off
Option Explicit On

Namespace dsFacilitiesTableAdapters

    '''<summary>
    '''Represents the connection and commands used to retrieve and save the Facilities table.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class FacilitiesTableAdapter
        Inherits TableAdapterBase(Of dsFacilities.FacilitiesDataTable)

        Public Sub New()
            MyBase.New("Facilities", "FacilityID", True, _
                "FacilityID Int, Name VarChar, IsActive Bit, AllowedUserID Int, FacilityCode VarChar")
        End Sub
    End Class

End Namespace
