' Ties the typed Products data table to the generic TableAdapterBase through one fixed constructor
' call and adds no other members.
Option Strict Off
Option Explicit On

Namespace dsProductsTableAdapters

    '''<summary>
    '''Represents the connection and commands used to retrieve and save the Products table.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ProductsTableAdapter
        Inherits TableAdapterBase(Of dsProducts.ProductsDataTable)

        Public Sub New()
            ' ProductID is key and first entry. Text columns here are NVarChar rather than
            ' VarChar. Prices and costs such as SalePrice, AverageCost and LastCost are Int, and
            ' ReorderWeeks is the only Decimal. QtyReorder, ReorderMethod and Vendor1ID to
            ' Vendor5ID also appear in the InventoryProducts list. OnSiteAltExportCode is Int,
            ' beside its Bit switch OnsiteAltExportCodeEnabled.
            MyBase.New("Products", "ProductID", True, _
                "ProductID Int, SiteID Int, OrderCode Int, ShortDescription NVarChar, SalePrice Int, " & _
                "VendorPrice Int, TaxRate Int, GroupID Int, IsActive Bit, QtyOnHand Int, QtyOnOrder Int, " & _
                "QtyOutofStock Int, QtyReorder Int, AverageCost Int, LastCost Int, " & _
                "LastPurchaseDate DateTime, LastCountDate DateTime, LastPurchaseVendor Int, " & _
                "IsQtyTracked Bit, IsOnsiteItem Bit, Vendor1ID Int, Vendor2ID Int, Vendor3ID Int, " & _
                "Vendor4ID Int, Vendor5ID Int, StockLocation Int, Comment NVarChar, " & _
                "LongDescription NVarChar, ReorderMethod Int, ReorderWeeks Decimal, " & _
                "ShortDescSpanish NVarChar, TinyDescription NVarChar, IsKit Bit, SalesUnit Int, " & _
                "ExemptAmount Int, IsIndigent Bit, PiecesSold Int, WarehouseOutOfStock Bit, " & _
                "PhoneticDescription NVarChar, OnsiteAltExportCodeEnabled Bit, OnSiteAltExportCode Int")
        End Sub
    End Class

End Namespace
