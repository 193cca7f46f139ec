Option Strict Off
Option Explicit On

Namespace dsForfeituresTableAdapters

    '''<summary>
    '''Represents the connection and commands used to retrieve and save the Forfeitures table.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ForfeituresTableAdapter
        Inherits TableAdapterBase(Of dsForfeitures.ForfeituresDataTable)

        Public Sub New()
            MyBase.New("Forfeitures", "ForfeitureID", True, _
                "ForfeitureID Int, ForfeitureDate DateTime2")
        End Sub
    End Class

End Namespace
