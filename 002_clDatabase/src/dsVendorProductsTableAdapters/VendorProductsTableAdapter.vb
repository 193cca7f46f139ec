Option Strict Off
Option Explicit On

Namespace dsVendorProductsTableAdapters

    '''<summary>
    '''Represents the connection and commands used to retrieve and save the VendorProducts table.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class VendorProductsTableAdapter
        Inherits TableAdapterBase(Of dsVendorProducts.VendorProductsDataTable)

        Public Sub New()
            MyBase.New("VendorProducts", "VendorProductID", True, _
                "VendorProductID Int, ProductID Int, EntityID Int, PurchaseName VarChar, SKU VarChar, " & _
                "PurchaseUnit Int, SalePiecesPerUnit Int, VendorPrice Int, IsOutOfStock Bit, IsActive Bit, " & _
                "OverrideImportQty Bit")
        End Sub
    End Class

End Namespace
