Option Strict Off
Option Explicit On

Namespace dsInterfaceMappingsTableAdapters

    '''<summary>
    '''Represents the connection and commands used to retrieve and save the InterfaceMappings table.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class InterfaceMappingsTableAdapter
        Inherits TableAdapterBase(Of dsInterfaceMappings.InterfaceMappingsDataTable)

        Public Sub New()
            MyBase.New("InterfaceMappings", "InterfaceMappingID", True, _
                "InterfaceMappingID Int, InterfaceType Int, Mapping1ID Int, Mapping2ID Int, " & _
                "ExportID VarChar")
        End Sub
    End Class

End Namespace
