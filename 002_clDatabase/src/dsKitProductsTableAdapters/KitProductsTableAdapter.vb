Option Strict Off
Option Explicit On

Namespace dsKitProductsTableAdapters

    '''<summary>
    '''Represents the connection and commands used to retrieve and save the KitProducts table.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class KitProductsTableAdapter
        Inherits TableAdapterBase(Of dsKitProducts.KitProductsDataTable)

        Public Sub New()
            MyBase.New("KitProducts", "KitProductLineID", True, _
                "KitProductLineID Int, KitProductID Int, PartProductID Int, Qty Int")
        End Sub
    End Class

End Namespace
