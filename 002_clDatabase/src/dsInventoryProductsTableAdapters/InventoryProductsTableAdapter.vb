' Ties the typed InventoryProducts data table to the generic TableAdapterBase through one fixed
' constructor call and adds no other members.
Option Strict Off
Option Explicit On

Namespace dsInventoryProductsTableAdapters

    '''<summary>
    '''Represents the connection and commands used to retrieve and save the InventoryProducts table.
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class InventoryProductsTableAdapter
        Inherits TableAdapterBase(Of dsInventoryProducts.InventoryProductsDataTable)

        Public Sub New()
            ' InventoryProductID is both key and first entry. ReorderWeeks is the only Decimal
            ' column and LastCost is Int. The five vendor slots and four bin slots are separate
            ' numbered columns, so another slot needs another list entry.
            MyBase.New("InventoryProducts", "InventoryProductID", True, _
                "InventoryProductID Int, ProductID Int, InventoryID Int, IsStocked Bit, StockLocation Int, " & _
                "QtyReorder Int, ReorderMethod Int, ReorderWeeks Decimal, IsOnsiteItem Bit, " & _
                "QtyOutOfStock Int, IsQtyTracked Bit, Vendor1ID Int, Vendor2ID Int, Vendor3ID Int, " & _
                "Vendor4ID Int, Vendor5ID Int, LastCost Int, PropertyGroupID Int, BinLocation1 VarChar, " & _
                "BinLocation2 VarChar, BinLocation3 VarChar, BinLocation4 VarChar")
        End Sub
    End Class

End Namespace
