Option Strict Off
Option Explicit On

Namespace dsPropertyKitsTableAdapters

    '''<summary>
    '''Represents the connection and commands used to retrieve and save the PropertyKits table.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class PropertyKitsTableAdapter
        Inherits TableAdapterBase(Of dsPropertyKits.PropertyKitsDataTable)

        Public Sub New()
            MyBase.New("PropertyKits", "PropertyKitID", True, _
                "PropertyKitID Int, KitName VarChar, UserID Int, IsActive Bit, FacilityID Int, IsGlobal Bit, " & _
                "Comment VarChar")
        End Sub
    End Class

End Namespace
