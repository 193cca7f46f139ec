Option Strict Off
Option Explicit On

Namespace dsProductUPCsTableAdapters

    '''<summary>
    '''Represents the connection and commands used to retrieve and save the ProductUPCs table.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ProductUPCsTableAdapter
        Inherits TableAdapterBase(Of dsProductUPCs.ProductUPCsDataTable)

        Public Sub New()
            MyBase.New("ProductUPCs", "UPC", False, _
                "UPC NVarChar, ProductID Int")
        End Sub
    End Class

End Namespace
