Imports System.Data.SqlClient

Partial Public Class DataAdaptorInitializer
    Inherits System.ComponentModel.Component

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart12()
        '
        'SqlSelectCommand52
        '
        Me.SqlSelectCommand52.CommandText = "SELECT InventoryProductID, ProductID, InventoryID, IsStocked, StockLocation, " & _
        "QtyReorder, ReorderMethod, ReorderWeeks, IsOnsiteItem, QtyOutOfStock, IsQtyTracked, " & _
        "Vendor1ID, Vendor2ID, Vendor3ID, Vendor4ID, Vendor5ID, LastCost, PropertyGroupID, " & _
        "BinLocation1, BinLocation2, BinLocation3, BinLocation4 FROM InventoryProducts"
        '
        'SqlInsertCommand52
        '
        Me.SqlInsertCommand52.CommandText = "INSERT INTO InventoryProducts(ProductID, InventoryID, IsStocked, StockLocation, " & _
        "QtyReorder, ReorderMethod, ReorderWeeks, IsOnsiteItem, QtyOutOfStock, IsQtyTracked, " & _
        "Vendor1ID, Vendor2ID, Vendor3ID, Vendor4ID, Vendor5ID, LastCost, PropertyGroupID, " & _
        "BinLocation1, BinLocation2, BinLocation3, BinLocation4) VALUES (@ProductID, @InventoryID, " & _
        "@IsStocked, @StockLocation, @QtyReorder, @ReorderMethod, @ReorderWeeks, @IsOnsiteItem, " & _
        "@QtyOutOfStock, @IsQtyTracked, @Vendor1ID, @Vendor2ID, @Vendor3ID, @Vendor4ID, @Vendor5ID, " & _
        "@LastCost, @PropertyGroupID, @BinLocation1, @BinLocation2, @BinLocation3, @BinLocation4); " & _
        "SELECT InventoryProductID, ProductID, InventoryID, IsStocked, StockLocation, QtyReorder, " & _
        "ReorderMethod, ReorderWeeks, IsOnsiteItem, QtyOutOfStock, IsQtyTracked, Vendor1ID, " & _
        "Vendor2ID, Vendor3ID, Vendor4ID, Vendor5ID, LastCost, PropertyGroupID, BinLocation1, " & _
        "BinLocation2, BinLocation3, BinLocation4 FROM InventoryProducts WHERE (InventoryProductID = @@IDENTITY)"
        Me.SqlInsertCommand52.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ProductID", System.Data.SqlDbType.Int, 4, "ProductID"))
        Me.SqlInsertCommand52.Parameters.Add(New System.Data.SqlClient.SqlParameter("@InventoryID", System.Data.SqlDbType.Int, 4, "InventoryID"))
        Me.SqlInsertCommand52.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsStocked", System.Data.SqlDbType.Bit, 1, "IsStocked"))
        Me.SqlInsertCommand52.Parameters.Add(New System.Data.SqlClient.SqlParameter("@StockLocation", System.Data.SqlDbType.Int, 4, "StockLocation"))
        Me.SqlInsertCommand52.Parameters.Add(New System.Data.SqlClient.SqlParameter("@QtyReorder", System.Data.SqlDbType.Int, 4, "QtyReorder"))
        Me.SqlInsertCommand52.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ReorderMethod", System.Data.SqlDbType.Int, 4, "ReorderMethod"))
        Me.SqlInsertCommand52.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ReorderWeeks", System.Data.SqlDbType.Decimal, 5, System.Data.ParameterDirection.Input, False, CType(9, Byte), CType(2, Byte), "ReorderWeeks", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlInsertCommand52.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsOnsiteItem", System.Data.SqlDbType.Bit, 1, "IsOnsiteItem"))
        Me.SqlInsertCommand52.Parameters.Add(New System.Data.SqlClient.SqlParameter("@QtyOutOfStock", System.Data.SqlDbType.Int, 4, "QtyOutOfStock"))
        Me.SqlInsertCommand52.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsQtyTracked", System.Data.SqlDbType.Bit, 1, "IsQtyTracked"))
        Me.SqlInsertCommand52.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Vendor1ID", System.Data.SqlDbType.Int, 4, "Vendor1ID"))
        Me.SqlInsertCommand52.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Vendor2ID", System.Data.SqlDbType.Int, 4, "Vendor2ID"))
        Me.SqlInsertCommand52.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Vendor3ID", System.Data.SqlDbType.Int, 4, "Vendor3ID"))
        Me.SqlInsertCommand52.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Vendor4ID", System.Data.SqlDbType.Int, 4, "Vendor4ID"))
        Me.SqlInsertCommand52.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Vendor5ID", System.Data.SqlDbType.Int, 4, "Vendor5ID"))
        Me.SqlInsertCommand52.Parameters.Add(New System.Data.SqlClient.SqlParameter("@LastCost", System.Data.SqlDbType.Int, 4, "LastCost"))
        Me.SqlInsertCommand52.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PropertyGroupID", System.Data.SqlDbType.Int, 4, "PropertyGroupID"))
        Me.SqlInsertCommand52.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BinLocation1", System.Data.SqlDbType.VarChar, 50, "BinLocation1"))
        Me.SqlInsertCommand52.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BinLocation2", System.Data.SqlDbType.VarChar, 50, "BinLocation2"))
        Me.SqlInsertCommand52.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BinLocation3", System.Data.SqlDbType.VarChar, 50, "BinLocation3"))
        Me.SqlInsertCommand52.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BinLocation4", System.Data.SqlDbType.VarChar, 50, "BinLocation4"))
        '
        'SqlUpdateCommand52
        '
        Me.SqlUpdateCommand52.CommandText = "UPDATE InventoryProducts SET ProductID = @ProductID, InventoryID = @InventoryID, " & _
        "IsStocked = @IsStocked, StockLocation = @StockLocation, QtyReorder = @QtyReorder, " & _
        "ReorderMethod = @ReorderMethod, ReorderWeeks = @ReorderWeeks, IsOnsiteItem = @IsOnsiteItem, " & _
        "QtyOutOfStock = @QtyOutOfStock, IsQtyTracked = @IsQtyTracked, Vendor1ID = @Vendor1ID, " & _
        "Vendor2ID = @Vendor2ID, Vendor3ID = @Vendor3ID, Vendor4ID = @Vendor4ID, Vendor5ID = @Vendor5ID, " & _
        "LastCost = @LastCost, PropertyGroupID = @PropertyGroupID, BinLocation1 = @BinLocation1, " & _
        "BinLocation2 = @BinLocation2, BinLocation3 = @BinLocation3, BinLocation4 = @BinLocation4 " & _
        "WHERE (InventoryProductID = @Original_InventoryProductID) AND (BinLocation1 = @Original_BinLocation1) " & _
        "AND (BinLocation2 = @Original_BinLocation2) AND (BinLocation3 = @Original_BinLocation3) " & _
        "AND (BinLocation4 = @Original_BinLocation4) AND (InventoryID = @Original_InventoryID) " & _
        "AND (IsOnsiteItem = @Original_IsOnsiteItem) AND (IsQtyTracked = @Original_IsQtyTracked) " & _
        "AND (IsStocked = @Original_IsStocked) AND (LastCost = @Original_LastCost) " & _
        "AND (ProductID = @Original_ProductID) AND (PropertyGroupID = @Original_PropertyGroupID) " & _
        "AND (QtyOutOfStock = @Original_QtyOutOfStock) AND (QtyReorder = @Original_QtyReorder) " & _
        "AND (ReorderMethod = @Original_ReorderMethod) AND (ReorderWeeks = @Original_ReorderWeeks) " & _
        "AND (StockLocation = @Original_StockLocation) AND (Vendor1ID = @Original_Vendor1ID) " & _
        "AND (Vendor2ID = @Original_Vendor2ID) AND (Vendor3ID = @Original_Vendor3ID) " & _
        "AND (Vendor4ID = @Original_Vendor4ID) AND (Vendor5ID = @Original_Vendor5ID); " & _
        "SELECT InventoryProductID, ProductID, InventoryID, IsStocked, StockLocation, QtyReorder, " & _
        "ReorderMethod, ReorderWeeks, IsOnsiteItem, QtyOutOfStock, IsQtyTracked, Vendor1ID, " & _
        "Vendor2ID, Vendor3ID, Vendor4ID, Vendor5ID, LastCost, PropertyGroupID, BinLocation1, " & _
        "BinLocation2, BinLocation3, BinLocation4 FROM InventoryProducts WHERE (InventoryProductID = @InventoryProductID)"
        Me.SqlUpdateCommand52.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ProductID", System.Data.SqlDbType.Int, 4, "ProductID"))
        Me.SqlUpdateCommand52.Parameters.Add(New System.Data.SqlClient.SqlParameter("@InventoryID", System.Data.SqlDbType.Int, 4, "InventoryID"))
        Me.SqlUpdateCommand52.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsStocked", System.Data.SqlDbType.Bit, 1, "IsStocked"))
        Me.SqlUpdateCommand52.Parameters.Add(New System.Data.SqlClient.SqlParameter("@StockLocation", System.Data.SqlDbType.Int, 4, "StockLocation"))
        Me.SqlUpdateCommand52.Parameters.Add(New System.Data.SqlClient.SqlParameter("@QtyReorder", System.Data.SqlDbType.Int, 4, "QtyReorder"))
        Me.SqlUpdateCommand52.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ReorderMethod", System.Data.SqlDbType.Int, 4, "ReorderMethod"))
        Me.SqlUpdateCommand52.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ReorderWeeks", System.Data.SqlDbType.Decimal, 5, System.Data.ParameterDirection.Input, False, CType(9, Byte), CType(2, Byte), "ReorderWeeks", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlUpdateCommand52.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsOnsiteItem", System.Data.SqlDbType.Bit, 1, "IsOnsiteItem"))
        Me.SqlUpdateCommand52.Parameters.Add(New System.Data.SqlClient.SqlParameter("@QtyOutOfStock", System.Data.SqlDbType.Int, 4, "QtyOutOfStock"))
        Me.SqlUpdateCommand52.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsQtyTracked", System.Data.SqlDbType.Bit, 1, "IsQtyTracked"))
        Me.SqlUpdateCommand52.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Vendor1ID", System.Data.SqlDbType.Int, 4, "Vendor1ID"))
        Me.SqlUpdateCommand52.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Vendor2ID", System.Data.SqlDbType.Int, 4, "Vendor2ID"))
        Me.SqlUpdateCommand52.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Vendor3ID", System.Data.SqlDbType.Int, 4, "Vendor3ID"))
        Me.SqlUpdateCommand52.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Vendor4ID", System.Data.SqlDbType.Int, 4, "Vendor4ID"))
        Me.SqlUpdateCommand52.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Vendor5ID", System.Data.SqlDbType.Int, 4, "Vendor5ID"))
        Me.SqlUpdateCommand52.Parameters.Add(New System.Data.SqlClient.SqlParameter("@LastCost", System.Data.SqlDbType.Int, 4, "LastCost"))
        Me.SqlUpdateCommand52.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PropertyGroupID", System.Data.SqlDbType.Int, 4, "PropertyGroupID"))
        Me.SqlUpdateCommand52.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BinLocation1", System.Data.SqlDbType.VarChar, 50, "BinLocation1"))
        Me.SqlUpdateCommand52.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BinLocation2", System.Data.SqlDbType.VarChar, 50, "BinLocation2"))
        Me.SqlUpdateCommand52.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BinLocation3", System.Data.SqlDbType.VarChar, 50, "BinLocation3"))
        Me.SqlUpdateCommand52.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BinLocation4", System.Data.SqlDbType.VarChar, 50, "BinLocation4"))
        Me.SqlUpdateCommand52.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_InventoryProductID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "InventoryProductID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand52.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BinLocation1", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BinLocation1", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand52.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BinLocation2", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BinLocation2", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand52.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BinLocation3", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BinLocation3", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand52.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BinLocation4", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BinLocation4", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand52.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_InventoryID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "InventoryID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand52.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsOnsiteItem", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsOnsiteItem", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand52.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsQtyTracked", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsQtyTracked", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand52.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsStocked", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsStocked", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand52.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_LastCost", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "LastCost", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand52.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ProductID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ProductID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand52.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PropertyGroupID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PropertyGroupID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand52.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_QtyOutOfStock", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "QtyOutOfStock", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand52.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_QtyReorder", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "QtyReorder", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand52.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ReorderMethod", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ReorderMethod", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand52.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ReorderWeeks", System.Data.SqlDbType.Decimal, 5, System.Data.ParameterDirection.Input, False, CType(9, Byte), CType(2, Byte), "ReorderWeeks", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand52.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_StockLocation", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "StockLocation", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand52.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Vendor1ID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Vendor1ID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand52.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Vendor2ID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Vendor2ID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand52.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Vendor3ID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Vendor3ID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand52.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Vendor4ID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Vendor4ID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand52.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Vendor5ID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Vendor5ID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand52.Parameters.Add(New System.Data.SqlClient.SqlParameter("@InventoryProductID", System.Data.SqlDbType.Int, 4, "InventoryProductID"))
        '
        'SqlDeleteCommand52
        '
        Me.SqlDeleteCommand52.CommandText = "DELETE FROM InventoryProducts " & _
        "WHERE (InventoryProductID = @Original_InventoryProductID) AND (BinLocation1 = @Original_BinLocation1) " & _
        "AND (BinLocation2 = @Original_BinLocation2) AND (BinLocation3 = @Original_BinLocation3) " & _
        "AND (BinLocation4 = @Original_BinLocation4) AND (InventoryID = @Original_InventoryID) " & _
        "AND (IsOnsiteItem = @Original_IsOnsiteItem) AND (IsQtyTracked = @Original_IsQtyTracked) " & _
        "AND (IsStocked = @Original_IsStocked) AND (LastCost = @Original_LastCost) " & _
        "AND (ProductID = @Original_ProductID) AND (PropertyGroupID = @Original_PropertyGroupID) " & _
        "AND (QtyOutOfStock = @Original_QtyOutOfStock) AND (QtyReorder = @Original_QtyReorder) " & _
        "AND (ReorderMethod = @Original_ReorderMethod) AND (ReorderWeeks = @Original_ReorderWeeks) " & _
        "AND (StockLocation = @Original_StockLocation) AND (Vendor1ID = @Original_Vendor1ID) " & _
        "AND (Vendor2ID = @Original_Vendor2ID) AND (Vendor3ID = @Original_Vendor3ID) " & _
        "AND (Vendor4ID = @Original_Vendor4ID) AND (Vendor5ID = @Original_Vendor5ID)"
        Me.SqlDeleteCommand52.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_InventoryProductID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "InventoryProductID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand52.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BinLocation1", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BinLocation1", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand52.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BinLocation2", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BinLocation2", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand52.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BinLocation3", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BinLocation3", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand52.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BinLocation4", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BinLocation4", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand52.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_InventoryID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "InventoryID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand52.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsOnsiteItem", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsOnsiteItem", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand52.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsQtyTracked", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsQtyTracked", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand52.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsStocked", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsStocked", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand52.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_LastCost", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "LastCost", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand52.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ProductID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ProductID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand52.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PropertyGroupID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PropertyGroupID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand52.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_QtyOutOfStock", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "QtyOutOfStock", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand52.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_QtyReorder", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "QtyReorder", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand52.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ReorderMethod", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ReorderMethod", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand52.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ReorderWeeks", System.Data.SqlDbType.Decimal, 5, System.Data.ParameterDirection.Input, False, CType(9, Byte), CType(2, Byte), "ReorderWeeks", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand52.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_StockLocation", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "StockLocation", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand52.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Vendor1ID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Vendor1ID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand52.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Vendor2ID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Vendor2ID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand52.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Vendor3ID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Vendor3ID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand52.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Vendor4ID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Vendor4ID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand52.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Vendor5ID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Vendor5ID", System.Data.DataRowVersion.Original, Nothing))
        '
        'daInventoryProducts
        '
        Me.daInventoryProducts.DeleteCommand = Me.SqlDeleteCommand52
        Me.daInventoryProducts.InsertCommand = Me.SqlInsertCommand52
        Me.daInventoryProducts.SelectCommand = Me.SqlSelectCommand52
        Me.daInventoryProducts.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "InventoryProducts", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("InventoryProductID", "InventoryProductID"), New System.Data.Common.DataColumnMapping("ProductID", "ProductID"), New System.Data.Common.DataColumnMapping("InventoryID", "InventoryID"), New System.Data.Common.DataColumnMapping("IsStocked", "IsStocked"), New System.Data.Common.DataColumnMapping("StockLocation", "StockLocation"), New System.Data.Common.DataColumnMapping("QtyReorder", "QtyReorder"), New System.Data.Common.DataColumnMapping("ReorderMethod", "ReorderMethod"), New System.Data.Common.DataColumnMapping("ReorderWeeks", "ReorderWeeks"), New System.Data.Common.DataColumnMapping("IsOnsiteItem", "IsOnsiteItem"), New System.Data.Common.DataColumnMapping("QtyOutOfStock", "QtyOutOfStock"), New System.Data.Common.DataColumnMapping("IsQtyTracked", "IsQtyTracked"), New System.Data.Common.DataColumnMapping("Vendor1ID", "Vendor1ID"), New System.Data.Common.DataColumnMapping("Vendor2ID", "Vendor2ID"), New System.Data.Common.DataColumnMapping("Vendor3ID", "Vendor3ID"), New System.Data.Common.DataColumnMapping("Vendor4ID", "Vendor4ID"), New System.Data.Common.DataColumnMapping("Vendor5ID", "Vendor5ID"), New System.Data.Common.DataColumnMapping("LastCost", "LastCost"), New System.Data.Common.DataColumnMapping("PropertyGroupID", "PropertyGroupID"), New System.Data.Common.DataColumnMapping("BinLocation1", "BinLocation1"), New System.Data.Common.DataColumnMapping("BinLocation2", "BinLocation2"), New System.Data.Common.DataColumnMapping("BinLocation3", "BinLocation3"), New System.Data.Common.DataColumnMapping("BinLocation4", "BinLocation4")})})
        Me.daInventoryProducts.UpdateCommand = Me.SqlUpdateCommand52
        '
        'daResidentEvents
        '
        Me.daResidentEvents.DeleteCommand = Me.SqlDeleteCommand64
        Me.daResidentEvents.InsertCommand = Me.SqlInsertCommand65
        Me.daResidentEvents.SelectCommand = Me.SqlSelectCommand65
        Me.daResidentEvents.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "ResidentEvents", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("EventID", "EventID"), New System.Data.Common.DataColumnMapping("ParentEventID", "ParentEventID"), New System.Data.Common.DataColumnMapping("EntityID", "EntityID"), New System.Data.Common.DataColumnMapping("DatePosted", "DatePosted"), New System.Data.Common.DataColumnMapping("Action", "Action"), New System.Data.Common.DataColumnMapping("UserID", "UserID"), New System.Data.Common.DataColumnMapping("Comment", "Comment"), New System.Data.Common.DataColumnMapping("DocGUID", "DocGUID"), New System.Data.Common.DataColumnMapping("PaymentPlanID", "PaymentPlanID"), New System.Data.Common.DataColumnMapping("GUIDRef", "GUIDRef"), New System.Data.Common.DataColumnMapping("PrintingStatus", "PrintingStatus"), New System.Data.Common.DataColumnMapping("PrintedDate", "PrintedDate")})})
        Me.daResidentEvents.UpdateCommand = Me.SqlUpdateCommand64
        '
        'SqlDeleteCommand64
        '
        Me.SqlDeleteCommand64.CommandText = "DELETE FROM ResidentEvents WHERE (EventID = @Original_EventID) AND (Action = @Or" & _
        "iginal_Action) AND (Comment = @Original_Comment) AND (DatePosted = @Original_Da" & _
        "tePosted) AND (DocGUID = @Original_DocGUID) AND (EntityID = @Original_EntityID)" & _
        " AND (GUIDRef = @Original_GUIDRef) AND (ParentEventID = @Original_ParentEventID)" & _
        " AND (PaymentPlanID = @Original_PaymentPlanID) AND (PrintedDate = @Original_Pri" & _
        "ntedDate) AND (PrintingStatus = @Original_PrintingStatus) AND (UserID = @Origin" & _
        "al_UserID)"
        Me.SqlDeleteCommand64.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_EventID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EventID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand64.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Action", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Action", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand64.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Comment", System.Data.SqlDbType.VarChar, 1000, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Comment", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand64.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DatePosted", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DatePosted", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand64.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DocGUID", System.Data.SqlDbType.VarChar, 36, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DocGUID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand64.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_EntityID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EntityID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand64.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_GUIDRef", System.Data.SqlDbType.VarChar, 36, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "GUIDRef", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand64.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ParentEventID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ParentEventID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand64.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PaymentPlanID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PaymentPlanID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand64.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PrintedDate", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PrintedDate", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand64.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PrintingStatus", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PrintingStatus", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand64.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_UserID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UserID", System.Data.DataRowVersion.Original, Nothing))
        '
        'SqlInsertCommand65
        '
        Me.SqlInsertCommand65.CommandText = "INSERT INTO ResidentEvents(ParentEventID, EntityID, DatePosted, Action, UserID, " & _
        "Comment, DocGUID, PaymentPlanID, GUIDRef, PrintingStatus, PrintedDate) VALUES (@" & _
        "ParentEventID, @EntityID, @DatePosted, @Action, @UserID, @Comment, @DocGUID, @Pa" & _
        "ymentPlanID, @GUIDRef, @PrintingStatus, @PrintedDate); SELECT EventID, ParentEve" & _
        "ntID, EntityID, DatePosted, Action, UserID, Comment, DocGUID, PaymentPlanID, GUI" & _
        "DRef, PrintingStatus, PrintedDate FROM ResidentEvents WHERE (EventID = @@IDENTIT" & _
        "Y)"
        Me.SqlInsertCommand65.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ParentEventID", System.Data.SqlDbType.Int, 4, "ParentEventID"))
        Me.SqlInsertCommand65.Parameters.Add(New System.Data.SqlClient.SqlParameter("@EntityID", System.Data.SqlDbType.Int, 4, "EntityID"))
        Me.SqlInsertCommand65.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DatePosted", System.Data.SqlDbType.DateTime, 8, "DatePosted"))
        Me.SqlInsertCommand65.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Action", System.Data.SqlDbType.Int, 4, "Action"))
        Me.SqlInsertCommand65.Parameters.Add(New System.Data.SqlClient.SqlParameter("@UserID", System.Data.SqlDbType.Int, 4, "UserID"))
        Me.SqlInsertCommand65.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Comment", System.Data.SqlDbType.VarChar, 1000, "Comment"))
        Me.SqlInsertCommand65.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DocGUID", System.Data.SqlDbType.VarChar, 36, "DocGUID"))
        Me.SqlInsertCommand65.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PaymentPlanID", System.Data.SqlDbType.Int, 4, "PaymentPlanID"))
        Me.SqlInsertCommand65.Parameters.Add(New System.Data.SqlClient.SqlParameter("@GUIDRef", System.Data.SqlDbType.VarChar, 36, "GUIDRef"))
        Me.SqlInsertCommand65.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PrintingStatus", System.Data.SqlDbType.Int, 4, "PrintingStatus"))
        Me.SqlInsertCommand65.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PrintedDate", System.Data.SqlDbType.DateTime, 8, "PrintedDate"))
        '
        'SqlSelectCommand65
        '
        Me.SqlSelectCommand65.CommandText = "SELECT EventID, ParentEventID, EntityID, DatePosted, Action, UserID, Comment, Do" & _
        "cGUID, PaymentPlanID, GUIDRef, PrintingStatus, PrintedDate FROM ResidentEvents"
        '
        'SqlUpdateCommand64
        '
        Me.SqlUpdateCommand64.CommandText = "UPDATE ResidentEvents SET ParentEventID = @ParentEventID, EntityID = @EntityID, " & _
        "DatePosted = @DatePosted, Action = @Action, UserID = @UserID, Comment = @Commen" & _
        "t, DocGUID = @DocGUID, PaymentPlanID = @PaymentPlanID, GUIDRef = @GUIDRef, Prin" & _
        "tingStatus = @PrintingStatus, PrintedDate = @PrintedDate WHERE (EventID = @Orig" & _
        "inal_EventID) AND (Action = @Original_Action) AND (Comment = @Original_Comment)" & _
        " AND (DatePosted = @Original_DatePosted) AND (DocGUID = @Original_DocGUID) AND (" & _
        "EntityID = @Original_EntityID) AND (GUIDRef = @Original_GUIDRef) AND (ParentEven" & _
        "tID = @Original_ParentEventID) AND (PaymentPlanID = @Original_PaymentPlanID) AND" & _
        " (PrintedDate = @Original_PrintedDate) AND (PrintingStatus = @Original_PrintingS" & _
        "tatus) AND (UserID = @Original_UserID); SELECT EventID, ParentEventID, EntityID," & _
        " DatePosted, Action, UserID, Comment, DocGUID, PaymentPlanID, GUIDRef, PrintingS" & _
        "tatus, PrintedDate FROM ResidentEvents WHERE (EventID = @EventID)"
        Me.SqlUpdateCommand64.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ParentEventID", System.Data.SqlDbType.Int, 4, "ParentEventID"))
        Me.SqlUpdateCommand64.Parameters.Add(New System.Data.SqlClient.SqlParameter("@EntityID", System.Data.SqlDbType.Int, 4, "EntityID"))
        Me.SqlUpdateCommand64.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DatePosted", System.Data.SqlDbType.DateTime, 8, "DatePosted"))
        Me.SqlUpdateCommand64.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Action", System.Data.SqlDbType.Int, 4, "Action"))
        Me.SqlUpdateCommand64.Parameters.Add(New System.Data.SqlClient.SqlParameter("@UserID", System.Data.SqlDbType.Int, 4, "UserID"))
        Me.SqlUpdateCommand64.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Comment", System.Data.SqlDbType.VarChar, 1000, "Comment"))
        Me.SqlUpdateCommand64.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DocGUID", System.Data.SqlDbType.VarChar, 36, "DocGUID"))
        Me.SqlUpdateCommand64.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PaymentPlanID", System.Data.SqlDbType.Int, 4, "PaymentPlanID"))
        Me.SqlUpdateCommand64.Parameters.Add(New System.Data.SqlClient.SqlParameter("@GUIDRef", System.Data.SqlDbType.VarChar, 36, "GUIDRef"))
        Me.SqlUpdateCommand64.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PrintingStatus", System.Data.SqlDbType.Int, 4, "PrintingStatus"))
        Me.SqlUpdateCommand64.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PrintedDate", System.Data.SqlDbType.DateTime, 8, "PrintedDate"))
        Me.SqlUpdateCommand64.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_EventID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EventID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand64.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Action", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Action", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand64.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Comment", System.Data.SqlDbType.VarChar, 1000, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Comment", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand64.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DatePosted", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DatePosted", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand64.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DocGUID", System.Data.SqlDbType.VarChar, 36, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DocGUID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand64.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_EntityID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EntityID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand64.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_GUIDRef", System.Data.SqlDbType.VarChar, 36, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "GUIDRef", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand64.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ParentEventID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ParentEventID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand64.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PaymentPlanID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PaymentPlanID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand64.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PrintedDate", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PrintedDate", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand64.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PrintingStatus", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PrintingStatus", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand64.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_UserID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UserID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand64.Parameters.Add(New System.Data.SqlClient.SqlParameter("@EventID", System.Data.SqlDbType.Int, 4, "EventID"))
        '
        'SqlSelectCommand69
        '
        Me.SqlSelectCommand69.CommandText = "SELECT PostingID, GuidRef, DateStarted, DateComplete, Status, FacilityID, Type F" & _
        "ROM Postings"
        '
        'SqlInsertCommand69
        '
        Me.SqlInsertCommand69.CommandText = "INSERT INTO Postings(GuidRef, DateStarted, DateComplete, Status, FacilityID, Typ" & _
        "e) VALUES (@GuidRef, @DateStarted, @DateComplete, @Status, @FacilityID, @Type);" & _
        " SELECT PostingID, GuidRef, DateStarted, DateComplete, Status, FacilityID, Type " & _
        "FROM Postings WHERE (PostingID = @@IDENTITY)"
        Me.SqlInsertCommand69.Parameters.Add(New System.Data.SqlClient.SqlParameter("@GuidRef", System.Data.SqlDbType.UniqueIdentifier, 16, "GuidRef"))
        Me.SqlInsertCommand69.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DateStarted", System.Data.SqlDbType.DateTime, 8, "DateStarted"))
        Me.SqlInsertCommand69.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DateComplete", System.Data.SqlDbType.DateTime, 8, "DateComplete"))
        Me.SqlInsertCommand69.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Status", System.Data.SqlDbType.TinyInt, 1, "Status"))
        Me.SqlInsertCommand69.Parameters.Add(New System.Data.SqlClient.SqlParameter("@FacilityID", System.Data.SqlDbType.Int, 4, "FacilityID"))
        Me.SqlInsertCommand69.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Type", System.Data.SqlDbType.TinyInt, 1, "Type"))
        '
        'SqlUpdateCommand68
        '
        Me.SqlUpdateCommand68.CommandText = "UPDATE Postings SET GuidRef = @GuidRef, DateStarted = @DateStarted, DateComplete" & _
        " = @DateComplete, Status = @Status, FacilityID = @FacilityID, Type = @Type WHER" & _
        "E (PostingID = @Original_PostingID) AND (DateComplete = @Original_DateComplete)" & _
        " AND (DateStarted = @Original_DateStarted) AND (FacilityID = @Original_Facility" & _
        "ID) AND (GuidRef = @Original_GuidRef) AND (Status = @Original_Status) AND (Type" & _
        " = @Original_Type); SELECT PostingID, GuidRef, DateStarted, DateComplete, Status" & _
        ", FacilityID, Type FROM Postings WHERE (PostingID = @PostingID)"
        Me.SqlUpdateCommand68.Parameters.Add(New System.Data.SqlClient.SqlParameter("@GuidRef", System.Data.SqlDbType.UniqueIdentifier, 16, "GuidRef"))
        Me.SqlUpdateCommand68.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DateStarted", System.Data.SqlDbType.DateTime, 8, "DateStarted"))
        Me.SqlUpdateCommand68.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DateComplete", System.Data.SqlDbType.DateTime, 8, "DateComplete"))
        Me.SqlUpdateCommand68.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Status", System.Data.SqlDbType.TinyInt, 1, "Status"))
        Me.SqlUpdateCommand68.Parameters.Add(New System.Data.SqlClient.SqlParameter("@FacilityID", System.Data.SqlDbType.Int, 4, "FacilityID"))
        Me.SqlUpdateCommand68.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Type", System.Data.SqlDbType.TinyInt, 1, "Type"))
        Me.SqlUpdateCommand68.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PostingID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PostingID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand68.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DateComplete", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateComplete", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand68.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DateStarted", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateStarted", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand68.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_FacilityID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "FacilityID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand68.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_GuidRef", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "GuidRef", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand68.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Status", System.Data.SqlDbType.TinyInt, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Status", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand68.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Type", System.Data.SqlDbType.TinyInt, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Type", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand68.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PostingID", System.Data.SqlDbType.Int, 4, "PostingID"))
        '
        'SqlDeleteCommand68
        '
        Me.SqlDeleteCommand68.CommandText = "DELETE FROM Postings WHERE (PostingID = @Original_PostingID) AND (DateCompl" & _
        "ete = @Original_DateComplete) AND (DateStarted = @Original_DateStarted) AND (Fac" & _
        "ilityID = @Original_FacilityID) AND (GuidRef = @Original_GuidRef) AND (Status = " & _
        "@Original_Status) AND (Type = @Original_Type)"
        Me.SqlDeleteCommand68.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PostingID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PostingID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand68.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DateComplete", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateComplete", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand68.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DateStarted", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateStarted", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand68.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_FacilityID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "FacilityID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand68.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_GuidRef", System.Data.SqlDbType.UniqueIdentifier, 16, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "GuidRef", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand68.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Status", System.Data.SqlDbType.TinyInt, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Status", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand68.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Type", System.Data.SqlDbType.TinyInt, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Type", System.Data.DataRowVersion.Original, Nothing))
        '
        'daPostings
        '
        Me.daPostings.DeleteCommand = Me.SqlDeleteCommand68
        Me.daPostings.InsertCommand = Me.SqlInsertCommand69
        Me.daPostings.SelectCommand = Me.SqlSelectCommand69
        Me.daPostings.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Postings", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("PostingID", "PostingID"), New System.Data.Common.DataColumnMapping("GuidRef", "GuidRef"), New System.Data.Common.DataColumnMapping("DateStarted", "DateStarted"), New System.Data.Common.DataColumnMapping("DateComplete", "DateComplete"), New System.Data.Common.DataColumnMapping("Status", "Status"), New System.Data.Common.DataColumnMapping("FacilityID", "FacilityID"), New System.Data.Common.DataColumnMapping("Type", "Type")})})
        Me.daPostings.UpdateCommand = Me.SqlUpdateCommand68
        '
        'SqlSelectCommand32
        '
        Me.SqlSelectCommand32.CommandText = "SELECT InvoiceID, SaleEntityID, DateFinalized, IsFinalized, SubTotalAmount, TaxA" & _
        "mount, TotalAmount, Reference, CheckID, IsPaid, DatePaid, Comment, IsCredit, IsO" & _
        "nsite, IsIndigent, IsHandheld, BankAccountID, CustomerSiteID, CommissionPercent" & _
        ", TaxAmount2, TaxAmount3, TaxAmount4, RestrictionID, IsCollect, GUID, PostingID " & _
        "FROM Invoices"
        '
        'SqlInsertCommand32
        '
        Me.SqlInsertCommand32.CommandText = "INSERT INTO Invoices(SaleEntityID, DateFinalized, IsFinalized, SubTotalAmount, T" & _
        "axAmount, TotalAmount, Reference, CheckID, IsPaid, DatePaid, Comment, IsCredit, " & _
        "IsOnsite, IsIndigent, IsHandheld, BankAccountID, CustomerSiteID, CommissionPerce" & _
        "nt, TaxAmount2, TaxAmount3, TaxAmount4, RestrictionID, IsCollect, GUID, PostingI" & _
        "D) VALUES (@SaleEntityID, @DateFinalized, @IsFinalized, @SubTotalAmount, @TaxAmo" & _
        "unt, @TotalAmount, @Reference, @CheckID, @IsPaid, @DatePaid, @Comment, @IsCredit" & _
        ", @IsOnsite, @IsIndigent, @IsHandheld, @BankAccountID, @CustomerSiteID, @Commiss" & _
        "ionPercent, @TaxAmount2, @TaxAmount3, @TaxAmount4, @RestrictionID, @IsCollect, @" & _
        "GUID, @PostingID); SELECT InvoiceID, SaleEntityID, DateFinalized, IsFinalized, Su" & _
        "bTotalAmount, TaxAmount, TotalAmount, Reference, CheckID, IsPaid, DatePaid, Comm" & _
        "ent, IsCredit, IsOnsite, IsIndigent, IsHandheld, BankAccountID, CustomerSiteID, " & _
        "CommissionPercent, TaxAmount2, TaxAmount3, TaxAmount4, RestrictionID, IsCollect," & _
        " GUID, PostingID FROM Invoices WHERE (InvoiceID = @@IDENTITY)"
        Me.SqlInsertCommand32.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SaleEntityID", System.Data.SqlDbType.Int, 4, "SaleEntityID"))
        Me.SqlInsertCommand32.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DateFinalized", System.Data.SqlDbType.DateTime, 8, "DateFinalized"))
        Me.SqlInsertCommand32.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsFinalized", System.Data.SqlDbType.Bit, 1, "IsFinalized"))
        Me.SqlInsertCommand32.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SubTotalAmount", System.Data.SqlDbType.Int, 4, "SubTotalAmount"))
        Me.SqlInsertCommand32.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TaxAmount", System.Data.SqlDbType.Int, 4, "TaxAmount"))
        Me.SqlInsertCommand32.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TotalAmount", System.Data.SqlDbType.Int, 4, "TotalAmount"))
        Me.SqlInsertCommand32.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Reference", System.Data.SqlDbType.VarChar, 30, "Reference"))
        Me.SqlInsertCommand32.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CheckID", System.Data.SqlDbType.Int, 4, "CheckID"))
        Me.SqlInsertCommand32.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsPaid", System.Data.SqlDbType.Bit, 1, "IsPaid"))
        Me.SqlInsertCommand32.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DatePaid", System.Data.SqlDbType.DateTime, 8, "DatePaid"))
        Me.SqlInsertCommand32.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Comment", System.Data.SqlDbType.VarChar, 2000, "Comment"))
        Me.SqlInsertCommand32.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsCredit", System.Data.SqlDbType.Bit, 1, "IsCredit"))
        Me.SqlInsertCommand32.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsOnsite", System.Data.SqlDbType.Bit, 1, "IsOnsite"))
        Me.SqlInsertCommand32.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsIndigent", System.Data.SqlDbType.Bit, 1, "IsIndigent"))
        Me.SqlInsertCommand32.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsHandheld", System.Data.SqlDbType.Bit, 1, "IsHandheld"))
        Me.SqlInsertCommand32.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BankAccountID", System.Data.SqlDbType.Int, 4, "BankAccountID"))
        Me.SqlInsertCommand32.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CustomerSiteID", System.Data.SqlDbType.Int, 4, "CustomerSiteID"))
        Me.SqlInsertCommand32.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CommissionPercent", System.Data.SqlDbType.Int, 4, "CommissionPercent"))
        Me.SqlInsertCommand32.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TaxAmount2", System.Data.SqlDbType.Int, 4, "TaxAmount2"))
        Me.SqlInsertCommand32.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TaxAmount3", System.Data.SqlDbType.Int, 4, "TaxAmount3"))
        Me.SqlInsertCommand32.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TaxAmount4", System.Data.SqlDbType.Int, 4, "TaxAmount4"))
        Me.SqlInsertCommand32.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RestrictionID", System.Data.SqlDbType.Int, 4, "RestrictionID"))
        Me.SqlInsertCommand32.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsCollect", System.Data.SqlDbType.Bit, 1, "IsCollect"))
        Me.SqlInsertCommand32.Parameters.Add(New System.Data.SqlClient.SqlParameter("@GUID", System.Data.SqlDbType.VarChar, 36, "GUID"))
        Me.SqlInsertCommand32.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PostingID", System.Data.SqlDbType.Int, 4, "PostingID"))
        '
        'SqlUpdateCommand32
        '
        Me.SqlUpdateCommand32.CommandText = "UPDATE Invoices SET SaleEntityID = @SaleEntityID, DateFinalized = @DateFinalized" & _
        ", IsFinalized = @IsFinalized, SubTotalAmount = @SubTotalAmount, TaxAmount = @Ta" & _
        "xAmount, TotalAmount = @TotalAmount, Reference = @Reference, CheckID = @CheckID" & _
        ", IsPaid = @IsPaid, DatePaid = @DatePaid, Comment = @Comment, IsCredit = @IsCred" & _
        "it, IsOnsite = @IsOnsite, IsIndigent = @IsIndigent, IsHandheld = @IsHandheld, Ba" & _
        "nkAccountID = @BankAccountID, CustomerSiteID = @CustomerSiteID, CommissionPercen" & _
        "t = @CommissionPercent, TaxAmount2 = @TaxAmount2, TaxAmount3 = @TaxAmount3, TaxA" & _
        "mount4 = @TaxAmount4, RestrictionID = @RestrictionID, IsCollect = @IsCollect, GU" & _
        "ID = @GUID, PostingID = @PostingID WHERE (InvoiceID = @Original_InvoiceID) AND (B" & _
        "ankAccountID = @Original_BankAccountID) AND (CheckID = @Original_CheckID) AND (C" & _
        "omment = @Original_Comment) AND (CommissionPercent = @Original_CommissionPercent" & _
        ") AND (CustomerSiteID = @Original_CustomerSiteID) AND (DateFinalized = @Original" & _
        "_DateFinalized) AND (DatePaid = @Original_DatePaid) AND (GUID = @Original_GUID)" & _
        " AND (IsCollect = @Original_IsCollect) AND (IsCredit = @Original_IsCredit) AND (" & _
        "IsFinalized = @Original_IsFinalized) AND (IsHandheld = @Original_IsHandheld) AND" & _
        " (IsIndigent = @Original_IsIndigent) AND (IsOnsite = @Original_IsOnsite) AND (Is" & _
        "Paid = @Original_IsPaid) AND (PostingID = @Original_PostingID) AND (Reference = " & _
        "@Original_Reference) AND (RestrictionID = @Original_RestrictionID) AND (SaleEnti" & _
        "tyID = @Original_SaleEntityID) AND (SubTotalAmount = @Original_SubTotalAmount) A" & _
        "ND (TaxAmount = @Original_TaxAmount) AND (TaxAmount2 = @Original_TaxAmount2) AND" & _
        " (TaxAmount3 = @Original_TaxAmount3) AND (TaxAmount4 = @Original_TaxAmount4) AND" & _
        " (TotalAmount = @Original_TotalAmount); SELECT InvoiceID, SaleEntityID, DateFina" & _
        "lized, IsFinalized, SubTotalAmount, TaxAmount, TotalAmount, Reference, CheckID, " & _
        "IsPaid, DatePaid, Comment, IsCredit, IsOnsite, IsIndigent, IsHandheld, BankAccou" & _
        "ntID, CustomerSiteID, CommissionPercent, TaxAmount2, TaxAmount3, TaxAmount4, Res" & _
        "trictionID, IsCollect, GUID, PostingID FROM Invoices WHERE (InvoiceID = @Invoice" & _
        "ID)"
        Me.SqlUpdateCommand32.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SaleEntityID", System.Data.SqlDbType.Int, 4, "SaleEntityID"))
        Me.SqlUpdateCommand32.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DateFinalized", System.Data.SqlDbType.DateTime, 8, "DateFinalized"))
        Me.SqlUpdateCommand32.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsFinalized", System.Data.SqlDbType.Bit, 1, "IsFinalized"))
        Me.SqlUpdateCommand32.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SubTotalAmount", System.Data.SqlDbType.Int, 4, "SubTotalAmount"))
        Me.SqlUpdateCommand32.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TaxAmount", System.Data.SqlDbType.Int, 4, "TaxAmount"))
        Me.SqlUpdateCommand32.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TotalAmount", System.Data.SqlDbType.Int, 4, "TotalAmount"))
        Me.SqlUpdateCommand32.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Reference", System.Data.SqlDbType.VarChar, 30, "Reference"))
        Me.SqlUpdateCommand32.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CheckID", System.Data.SqlDbType.Int, 4, "CheckID"))
        Me.SqlUpdateCommand32.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsPaid", System.Data.SqlDbType.Bit, 1, "IsPaid"))
        Me.SqlUpdateCommand32.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DatePaid", System.Data.SqlDbType.DateTime, 8, "DatePaid"))
        Me.SqlUpdateCommand32.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Comment", System.Data.SqlDbType.VarChar, 2000, "Comment"))
        Me.SqlUpdateCommand32.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsCredit", System.Data.SqlDbType.Bit, 1, "IsCredit"))
        Me.SqlUpdateCommand32.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsOnsite", System.Data.SqlDbType.Bit, 1, "IsOnsite"))
        Me.SqlUpdateCommand32.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsIndigent", System.Data.SqlDbType.Bit, 1, "IsIndigent"))
        Me.SqlUpdateCommand32.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsHandheld", System.Data.SqlDbType.Bit, 1, "IsHandheld"))
        Me.SqlUpdateCommand32.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BankAccountID", System.Data.SqlDbType.Int, 4, "BankAccountID"))
        Me.SqlUpdateCommand32.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CustomerSiteID", System.Data.SqlDbType.Int, 4, "CustomerSiteID"))
    End Sub

End Class
