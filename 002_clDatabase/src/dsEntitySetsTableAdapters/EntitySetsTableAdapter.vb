Option Strict Off
Option Explicit On

Namespace dsEntitySetsTableAdapters

    '''<summary>
    '''Represents the connection and commands used to retrieve and save the EntitySets table.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class EntitySetsTableAdapter
        Inherits TableAdapterBase(Of dsEntitySets.EntitySetsDataTable)

        Public Sub New()
            MyBase.New("EntitySets", "EntitySetID", True, _
                "EntitySetID Int, Name VarChar")
        End Sub
    End Class

End Namespace
