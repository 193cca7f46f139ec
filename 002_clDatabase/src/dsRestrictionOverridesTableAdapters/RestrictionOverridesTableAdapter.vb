Option Strict Off
Option Explicit On

Namespace dsRestrictionOverridesTableAdapters

    '''<summary>
    '''Represents the connection and commands used to retrieve and save the RestrictionOverrides table.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class RestrictionOverridesTableAdapter
        Inherits TableAdapterBase(Of dsRestrictionOverrides.RestrictionOverridesDataTable)

        Public Sub New()
            MyBase.New("RestrictionOverrides", "RestrictionOverrideID", True, _
                "RestrictionOverrideID Int, OverrideRestrictionID Int, OverriddenRestrictionID Int")
        End Sub
    End Class

End Namespace
