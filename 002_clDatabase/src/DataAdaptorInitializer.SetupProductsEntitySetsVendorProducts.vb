Imports System.Data.SqlClient

Partial Public Class DataAdaptorInitializer
    Inherits System.ComponentModel.Component

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart3()
        '
        'SqlUpdateCommand20
        '
        Me.SqlUpdateCommand20.CommandText = "UPDATE Products SET SiteID = @SiteID, OrderCode = @OrderCode, ShortDescription = " & _
            "@ShortDescription, SalePrice = @SalePrice, VendorPrice = @VendorPrice, TaxRate = " & _
            "@TaxRate, GroupID = @GroupID, IsActive = @IsActive, QtyOnHand = @QtyOnHand, QtyOn" & _
            "Order = @QtyOnOrder, QtyOutofStock = @QtyOutofStock, QtyReorder = @QtyReorder, A" & _
            "verageCost = @AverageCost, LastCost = @LastCost, LastPurchaseDate = @LastPurchase" & _
            "Date, LastCountDate = @LastCountDate, LastPurchaseVendor = @LastPurchaseVendor, I" & _
            "sQtyTracked = @IsQtyTracked, IsOnsiteItem = @IsOnsiteItem, Vendor1ID = @Vendor1ID" & _
            ", Vendor2ID = @Vendor2ID, Vendor3ID = @Vendor3ID, Vendor4ID = @Vendor4ID, Vendor" & _
            "5ID = @Vendor5ID, StockLocation = @StockLocation, Comment = @Comment, LongDescri" & _
            "ption = @LongDescription, ReorderMethod = @ReorderMethod, ReorderWeeks = @Reorder" & _
            "Weeks, ShortDescSpanish = @ShortDescSpanish, TinyDescription = @TinyDescription, " & _
            "IsKit = @IsKit, SalesUnit = @SalesUnit, ExemptAmount = @ExemptAmount, IsIndigent " & _
            "= @IsIndigent, PiecesSold = @PiecesSold, WarehouseOutOfStock = @WarehouseOutOfSto" & _
            "ck, PhoneticDescription = @PhoneticDescription WHERE (ProductID = @Original_Produ" & _
            "ctID) AND (AverageCost = @Original_AverageCost) AND (Comment = @Original_Comment" & _
            ") AND (ExemptAmount = @Original_ExemptAmount) AND (GroupID = @Original_GroupID) " & _
            "AND (IsActive = @Original_IsActive) AND (IsIndigent = @Original_IsIndigent) AND (" & _
            "IsKit = @Original_IsKit) AND (IsOnsiteItem = @Original_IsOnsiteItem) AND (IsQtyTr" & _
            "acked = @Original_IsQtyTracked) AND (LastCost = @Original_LastCost) AND (LastCoun" & _
            "tDate = @Original_LastCountDate) AND (LastPurchaseDate = @Original_LastPurchaseDa" & _
            "te) AND (LastPurchaseVendor = @Original_LastPurchaseVendor) AND (LongDescription " & _
            "= @Original_LongDescription) AND (OrderCode = @Original_OrderCode) AND (PhoneticD" & _
            "escription = @Original_PhoneticDescription) AND (PiecesSold = @Original_PiecesSol" & _
            "d) AND (QtyOnHand = @Original_QtyOnHand) AND (QtyOnOrder = @Original_QtyOnOrder) " & _
            "AND (QtyOutofStock = @Original_QtyOutofStock) AND (QtyReorder = @Original_QtyReor" & _
            "der) AND (ReorderMethod = @Original_ReorderMethod) AND (ReorderWeeks = @Original_" & _
            "ReorderWeeks) AND (SalePrice = @Original_SalePrice) AND (SalesUnit = @Original_Sa" & _
            "lesUnit) AND (ShortDescSpanish = @Original_ShortDescSpanish) AND (ShortDescriptio" & _
            "n = @Original_ShortDescription) AND (SiteID = @Original_SiteID) AND (StockLocatio" & _
            "n = @Original_StockLocation) AND (TaxRate = @Original_TaxRate) AND (TinyDescripti" & _
            "on = @Original_TinyDescription) AND (Vendor1ID = @Original_Vendor1ID) AND (Vendor2" & _
            "ID = @Original_Vendor2ID) AND (Vendor3ID = @Original_Vendor3ID) AND (Vendor4ID = " & _
            "@Original_Vendor4ID) AND (Vendor5ID = @Original_Vendor5ID) AND (VendorPrice = @Or" & _
            "iginal_VendorPrice) AND (WarehouseOutOfStock = @Original_WarehouseOutOfStock); SE" & _
            "LECT ProductID, SiteID, OrderCode, ShortDescription, SalePrice, VendorPrice, TaxR" & _
            "ate, GroupID, IsActive, QtyOnHand, QtyOnOrder, QtyOutofStock, QtyReorder, Average" & _
            "Cost, LastCost, LastPurchaseDate, LastCountDate, LastPurchaseVendor, IsQtyTracked" & _
            ", IsOnsiteItem, Vendor1ID, Vendor2ID, Vendor3ID, Vendor4ID, Vendor5ID, StockLocat" & _
            "ion, Comment, LongDescription, ReorderMethod, ReorderWeeks, ShortDescSpanish, Tin" & _
            "yDescription, IsKit, SalesUnit, ExemptAmount, IsIndigent, PiecesSold, WarehouseOu" & _
            "tOfStock, PhoneticDescription FROM Products WHERE (ProductID = @ProductID)"
        Me.SqlUpdateCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SiteID", System.Data.SqlDbType.Int, 4, "SiteID"))
        Me.SqlUpdateCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@OrderCode", System.Data.SqlDbType.Int, 4, "OrderCode"))
        Me.SqlUpdateCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ShortDescription", System.Data.SqlDbType.VarChar, 255, "ShortDescription"))
        Me.SqlUpdateCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SalePrice", System.Data.SqlDbType.Int, 4, "SalePrice"))
        Me.SqlUpdateCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@VendorPrice", System.Data.SqlDbType.Int, 4, "VendorPrice"))
        Me.SqlUpdateCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TaxRate", System.Data.SqlDbType.Int, 4, "TaxRate"))
        Me.SqlUpdateCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@GroupID", System.Data.SqlDbType.Int, 4, "GroupID"))
        Me.SqlUpdateCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsActive", System.Data.SqlDbType.Bit, 1, "IsActive"))
        Me.SqlUpdateCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@QtyOnHand", System.Data.SqlDbType.Int, 4, "QtyOnHand"))
        Me.SqlUpdateCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@QtyOnOrder", System.Data.SqlDbType.Int, 4, "QtyOnOrder"))
        Me.SqlUpdateCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@QtyOutofStock", System.Data.SqlDbType.Int, 4, "QtyOutofStock"))
        Me.SqlUpdateCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@QtyReorder", System.Data.SqlDbType.Int, 4, "QtyReorder"))
        Me.SqlUpdateCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@AverageCost", System.Data.SqlDbType.Int, 4, "AverageCost"))
        Me.SqlUpdateCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@LastCost", System.Data.SqlDbType.Int, 4, "LastCost"))
        Me.SqlUpdateCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@LastPurchaseDate", System.Data.SqlDbType.DateTime, 8, "LastPurchaseDate"))
        Me.SqlUpdateCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@LastCountDate", System.Data.SqlDbType.DateTime, 8, "LastCountDate"))
        Me.SqlUpdateCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@LastPurchaseVendor", System.Data.SqlDbType.Int, 4, "LastPurchaseVendor"))
        Me.SqlUpdateCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsQtyTracked", System.Data.SqlDbType.Bit, 1, "IsQtyTracked"))
        Me.SqlUpdateCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsOnsiteItem", System.Data.SqlDbType.Bit, 1, "IsOnsiteItem"))
        Me.SqlUpdateCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Vendor1ID", System.Data.SqlDbType.Int, 4, "Vendor1ID"))
        Me.SqlUpdateCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Vendor2ID", System.Data.SqlDbType.Int, 4, "Vendor2ID"))
        Me.SqlUpdateCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Vendor3ID", System.Data.SqlDbType.Int, 4, "Vendor3ID"))
        Me.SqlUpdateCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Vendor4ID", System.Data.SqlDbType.Int, 4, "Vendor4ID"))
        Me.SqlUpdateCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Vendor5ID", System.Data.SqlDbType.Int, 4, "Vendor5ID"))
        Me.SqlUpdateCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@StockLocation", System.Data.SqlDbType.Int, 4, "StockLocation"))
        Me.SqlUpdateCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Comment", System.Data.SqlDbType.VarChar, 2000, "Comment"))
        Me.SqlUpdateCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@LongDescription", System.Data.SqlDbType.VarChar, 2000, "LongDescription"))
        Me.SqlUpdateCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ReorderMethod", System.Data.SqlDbType.Int, 4, "ReorderMethod"))
        Me.SqlUpdateCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ReorderWeeks", System.Data.SqlDbType.Decimal, 5, System.Data.ParameterDirection.Input, False, CType(9, Byte), CType(2, Byte), "ReorderWeeks", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlUpdateCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ShortDescSpanish", System.Data.SqlDbType.VarChar, 255, "ShortDescSpanish"))
        Me.SqlUpdateCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TinyDescription", System.Data.SqlDbType.VarChar, 50, "TinyDescription"))
        Me.SqlUpdateCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsKit", System.Data.SqlDbType.Bit, 1, "IsKit"))
        Me.SqlUpdateCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SalesUnit", System.Data.SqlDbType.Int, 4, "SalesUnit"))
        Me.SqlUpdateCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ExemptAmount", System.Data.SqlDbType.Int, 4, "ExemptAmount"))
        Me.SqlUpdateCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsIndigent", System.Data.SqlDbType.Bit, 1, "IsIndigent"))
        Me.SqlUpdateCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PiecesSold", System.Data.SqlDbType.Int, 4, "PiecesSold"))
        Me.SqlUpdateCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@WarehouseOutOfStock", System.Data.SqlDbType.Bit, 1, "WarehouseOutOfStock"))
        Me.SqlUpdateCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PhoneticDescription", System.Data.SqlDbType.VarChar, 255, "PhoneticDescription"))
        Me.SqlUpdateCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ProductID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ProductID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_AverageCost", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AverageCost", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Comment", System.Data.SqlDbType.VarChar, 2000, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Comment", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ExemptAmount", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ExemptAmount", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_GroupID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "GroupID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsActive", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsActive", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsIndigent", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsIndigent", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsKit", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsKit", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsOnsiteItem", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsOnsiteItem", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsQtyTracked", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsQtyTracked", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_LastCost", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "LastCost", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_LastCountDate", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "LastCountDate", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_LastPurchaseDate", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "LastPurchaseDate", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_LastPurchaseVendor", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "LastPurchaseVendor", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_LongDescription", System.Data.SqlDbType.VarChar, 2000, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "LongDescription", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_OrderCode", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "OrderCode", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PhoneticDescription", System.Data.SqlDbType.VarChar, 255, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PhoneticDescription", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PiecesSold", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PiecesSold", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_QtyOnHand", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "QtyOnHand", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_QtyOnOrder", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "QtyOnOrder", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_QtyOutofStock", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "QtyOutofStock", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_QtyReorder", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "QtyReorder", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ReorderMethod", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ReorderMethod", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ReorderWeeks", System.Data.SqlDbType.Decimal, 5, System.Data.ParameterDirection.Input, False, CType(9, Byte), CType(2, Byte), "ReorderWeeks", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_SalePrice", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SalePrice", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_SalesUnit", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SalesUnit", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ShortDescSpanish", System.Data.SqlDbType.VarChar, 255, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ShortDescSpanish", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ShortDescription", System.Data.SqlDbType.VarChar, 255, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ShortDescription", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_SiteID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SiteID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_StockLocation", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "StockLocation", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TaxRate", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxRate", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TinyDescription", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TinyDescription", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Vendor1ID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Vendor1ID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Vendor2ID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Vendor2ID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Vendor3ID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Vendor3ID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Vendor4ID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Vendor4ID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Vendor5ID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Vendor5ID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_VendorPrice", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "VendorPrice", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_WarehouseOutOfStock", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "WarehouseOutOfStock", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ProductID", System.Data.SqlDbType.Int, 4, "ProductID"))
        '
        'SqlDeleteCommand20
        '
        Me.SqlDeleteCommand20.CommandText = "DELETE FROM Products WHERE (ProductID = @Original_ProductID) AND (AverageCost = @" & _
            "Original_AverageCost) AND (Comment = @Original_Comment) AND (ExemptAmount = @Ori" & _
            "ginal_ExemptAmount) AND (GroupID = @Original_GroupID) AND (IsActive = @Original_" & _
            "IsActive) AND (IsIndigent = @Original_IsIndigent) AND (IsKit = @Original_IsKit) " & _
            "AND (IsOnsiteItem = @Original_IsOnsiteItem) AND (IsQtyTracked = @Original_IsQtyTr" & _
            "acked) AND (LastCost = @Original_LastCost) AND (LastCountDate = @Original_LastCou" & _
            "ntDate) AND (LastPurchaseDate = @Original_LastPurchaseDate) AND (LastPurchaseVend" & _
            "or = @Original_LastPurchaseVendor) AND (LongDescription = @Original_LongDescripti" & _
            "on) AND (OrderCode = @Original_OrderCode) AND (PhoneticDescription = @Original_Ph" & _
            "oneticDescription) AND (PiecesSold = @Original_PiecesSold) AND (QtyOnHand = @Orig" & _
            "inal_QtyOnHand) AND (QtyOnOrder = @Original_QtyOnOrder) AND (QtyOutofStock = @Ori" & _
            "ginal_QtyOutofStock) AND (QtyReorder = @Original_QtyReorder) AND (ReorderMethod =" & _
            " @Original_ReorderMethod) AND (ReorderWeeks = @Original_ReorderWeeks) AND (SalePr" & _
            "ice = @Original_SalePrice) AND (SalesUnit = @Original_SalesUnit) AND (ShortDescSp" & _
            "anish = @Original_ShortDescSpanish) AND (ShortDescription = @Original_ShortDescri" & _
            "ption) AND (SiteID = @Original_SiteID) AND (StockLocation = @Original_StockLocati" & _
            "on) AND (TaxRate = @Original_TaxRate) AND (TinyDescription = @Original_TinyDescrip" & _
            "tion) AND (Vendor1ID = @Original_Vendor1ID) AND (Vendor2ID = @Original_Vendor2ID)" & _
            " AND (Vendor3ID = @Original_Vendor3ID) AND (Vendor4ID = @Original_Vendor4ID) AND " & _
            "(Vendor5ID = @Original_Vendor5ID) AND (VendorPrice = @Original_VendorPrice) AND (" & _
            "WarehouseOutOfStock = @Original_WarehouseOutOfStock)"
        Me.SqlDeleteCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ProductID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ProductID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_AverageCost", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AverageCost", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Comment", System.Data.SqlDbType.VarChar, 2000, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Comment", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ExemptAmount", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ExemptAmount", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_GroupID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "GroupID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsActive", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsActive", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsIndigent", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsIndigent", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsKit", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsKit", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsOnsiteItem", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsOnsiteItem", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsQtyTracked", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsQtyTracked", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_LastCost", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "LastCost", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_LastCountDate", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "LastCountDate", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_LastPurchaseDate", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "LastPurchaseDate", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_LastPurchaseVendor", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "LastPurchaseVendor", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_LongDescription", System.Data.SqlDbType.VarChar, 2000, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "LongDescription", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_OrderCode", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "OrderCode", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PhoneticDescription", System.Data.SqlDbType.VarChar, 255, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PhoneticDescription", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PiecesSold", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PiecesSold", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_QtyOnHand", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "QtyOnHand", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_QtyOnOrder", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "QtyOnOrder", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_QtyOutofStock", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "QtyOutofStock", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_QtyReorder", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "QtyReorder", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ReorderMethod", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ReorderMethod", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ReorderWeeks", System.Data.SqlDbType.Decimal, 5, System.Data.ParameterDirection.Input, False, CType(9, Byte), CType(2, Byte), "ReorderWeeks", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_SalePrice", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SalePrice", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_SalesUnit", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SalesUnit", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ShortDescSpanish", System.Data.SqlDbType.VarChar, 255, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ShortDescSpanish", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ShortDescription", System.Data.SqlDbType.VarChar, 255, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ShortDescription", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_SiteID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SiteID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_StockLocation", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "StockLocation", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TaxRate", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxRate", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TinyDescription", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TinyDescription", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Vendor1ID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Vendor1ID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Vendor2ID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Vendor2ID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Vendor3ID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Vendor3ID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Vendor4ID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Vendor4ID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Vendor5ID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Vendor5ID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_VendorPrice", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "VendorPrice", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand20.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_WarehouseOutOfStock", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "WarehouseOutOfStock", System.Data.DataRowVersion.Original, Nothing))
        '
        'daProducts
        '
        Me.daProducts.DeleteCommand = Me.SqlDeleteCommand20
        Me.daProducts.InsertCommand = Me.SqlInsertCommand20
        Me.daProducts.SelectCommand = Me.SqlSelectCommand20
        Me.daProducts.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "Products", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("ProductID", "ProductID"), New System.Data.Common.DataColumnMapping("SiteID", "SiteID"), New System.Data.Common.DataColumnMapping("OrderCode", "OrderCode"), New System.Data.Common.DataColumnMapping("ShortDescription", "ShortDescription"), New System.Data.Common.DataColumnMapping("SalePrice", "SalePrice"), New System.Data.Common.DataColumnMapping("VendorPrice", "VendorPrice"), New System.Data.Common.DataColumnMapping("TaxRate", "TaxRate"), New System.Data.Common.DataColumnMapping("GroupID", "GroupID"), New System.Data.Common.DataColumnMapping("IsActive", "IsActive"), New System.Data.Common.DataColumnMapping("QtyOnHand", "QtyOnHand"), New System.Data.Common.DataColumnMapping("QtyOnOrder", "QtyOnOrder"), New System.Data.Common.DataColumnMapping("QtyOutofStock", "QtyOutofStock"), New System.Data.Common.DataColumnMapping("QtyReorder", "QtyReorder"), New System.Data.Common.DataColumnMapping("AverageCost", "AverageCost"), New System.Data.Common.DataColumnMapping("LastCost", "LastCost"), New System.Data.Common.DataColumnMapping("LastPurchaseDate", "LastPurchaseDate"), New System.Data.Common.DataColumnMapping("LastCountDate", "LastCountDate"), New System.Data.Common.DataColumnMapping("LastPurchaseVendor", "LastPurchaseVendor"), New System.Data.Common.DataColumnMapping("IsQtyTracked", "IsQtyTracked"), New System.Data.Common.DataColumnMapping("IsOnsiteItem", "IsOnsiteItem"), New System.Data.Common.DataColumnMapping("Vendor1ID", "Vendor1ID"), New System.Data.Common.DataColumnMapping("Vendor2ID", "Vendor2ID"), New System.Data.Common.DataColumnMapping("Vendor3ID", "Vendor3ID"), New System.Data.Common.DataColumnMapping("Vendor4ID", "Vendor4ID"), New System.Data.Common.DataColumnMapping("Vendor5ID", "Vendor5ID"), New System.Data.Common.DataColumnMapping("StockLocation", "StockLocation"), New System.Data.Common.DataColumnMapping("Comment", "Comment"), New System.Data.Common.DataColumnMapping("LongDescription", "LongDescription"), New System.Data.Common.DataColumnMapping("ReorderMethod", "ReorderMethod"), New System.Data.Common.DataColumnMapping("ReorderWeeks", "ReorderWeeks"), New System.Data.Common.DataColumnMapping("ShortDescSpanish", "ShortDescSpanish"), New System.Data.Common.DataColumnMapping("TinyDescription", "TinyDescription"), New System.Data.Common.DataColumnMapping("IsKit", "IsKit"), New System.Data.Common.DataColumnMapping("SalesUnit", "SalesUnit"), New System.Data.Common.DataColumnMapping("ExemptAmount", "ExemptAmount"), New System.Data.Common.DataColumnMapping("IsIndigent", "IsIndigent"), New System.Data.Common.DataColumnMapping("PiecesSold", "PiecesSold"), New System.Data.Common.DataColumnMapping("WarehouseOutOfStock", "WarehouseOutOfStock"), New System.Data.Common.DataColumnMapping("PhoneticDescription", "PhoneticDescription")})})
        Me.daProducts.UpdateCommand = Me.SqlUpdateCommand20
        '
        'SqlSelectCommand36
        '
        Me.SqlSelectCommand36.CommandText = "SELECT EntitySetAssignmentID, EntityID, EntitySetID FROM EntitySetAssignments"
        '
        'SqlInsertCommand36
        '
        Me.SqlInsertCommand36.CommandText = "INSERT INTO EntitySetAssignments(EntityID, EntitySetID) VALUES (@EntityID, @Entit" & _
            "ySetID); SELECT EntitySetAssignmentID, EntityID, EntitySetID FROM EntitySetAssign" & _
            "ments WHERE (EntitySetAssignmentID = @@IDENTITY)"
        Me.SqlInsertCommand36.Parameters.Add(New System.Data.SqlClient.SqlParameter("@EntityID", System.Data.SqlDbType.Int, 4, "EntityID"))
        Me.SqlInsertCommand36.Parameters.Add(New System.Data.SqlClient.SqlParameter("@EntitySetID", System.Data.SqlDbType.Int, 4, "EntitySetID"))
        '
        'SqlUpdateCommand36
        '
        Me.SqlUpdateCommand36.CommandText = "UPDATE EntitySetAssignments SET EntityID = @EntityID, EntitySetID = @EntitySetID " & _
            "WHERE (EntitySetAssignmentID = @Original_EntitySetAssignmentID) AND (EntityID = @" & _
            "Original_EntityID OR @Original_EntityID IS NULL AND EntityID IS NULL) AND (Entity" & _
            "SetID = @Original_EntitySetID OR @Original_EntitySetID IS NULL AND EntitySetID IS" & _
            " NULL); SELECT EntitySetAssignmentID, EntityID, EntitySetID FROM EntitySetAssignm" & _
            "ents WHERE (EntitySetAssignmentID = @EntitySetAssignmentID)"
        Me.SqlUpdateCommand36.Parameters.Add(New System.Data.SqlClient.SqlParameter("@EntityID", System.Data.SqlDbType.Int, 4, "EntityID"))
        Me.SqlUpdateCommand36.Parameters.Add(New System.Data.SqlClient.SqlParameter("@EntitySetID", System.Data.SqlDbType.Int, 4, "EntitySetID"))
        Me.SqlUpdateCommand36.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_EntitySetAssignmentID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EntitySetAssignmentID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand36.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_EntityID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EntityID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand36.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_EntitySetID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EntitySetID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand36.Parameters.Add(New System.Data.SqlClient.SqlParameter("@EntitySetAssignmentID", System.Data.SqlDbType.Int, 4, "EntitySetAssignmentID"))
        '
        'SqlDeleteCommand36
        '
        Me.SqlDeleteCommand36.CommandText = "DELETE FROM EntitySetAssignments WHERE (EntitySetAssignmentID = @Original_EntityS" & _
            "etAssignmentID) AND (EntityID = @Original_EntityID OR @Original_EntityID IS NULL" & _
            " AND EntityID IS NULL) AND (EntitySetID = @Original_EntitySetID OR @Original_Ent" & _
            "itySetID IS NULL AND EntitySetID IS NULL)"
        Me.SqlDeleteCommand36.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_EntitySetAssignmentID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EntitySetAssignmentID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand36.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_EntityID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EntityID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand36.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_EntitySetID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EntitySetID", System.Data.DataRowVersion.Original, Nothing))
        '
        'daEntitySetAssignments
        '
        Me.daEntitySetAssignments.DeleteCommand = Me.SqlDeleteCommand36
        Me.daEntitySetAssignments.InsertCommand = Me.SqlInsertCommand36
        Me.daEntitySetAssignments.SelectCommand = Me.SqlSelectCommand36
        Me.daEntitySetAssignments.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "EntitySetAssignments", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("EntitySetAssignmentID", "EntitySetAssignmentID"), New System.Data.Common.DataColumnMapping("EntityID", "EntityID"), New System.Data.Common.DataColumnMapping("EntitySetID", "EntitySetID")})})
        Me.daEntitySetAssignments.UpdateCommand = Me.SqlUpdateCommand36
        '
        'SqlSelectCommand35
        '
        Me.SqlSelectCommand35.CommandText = "SELECT EntitySetID, Name FROM EntitySets"
        '
        'SqlInsertCommand35
        '
        Me.SqlInsertCommand35.CommandText = "INSERT INTO EntitySets(Name) VALUES (@Name); SELECT EntitySetID, Name FROM Entity" & _
            "Sets WHERE (EntitySetID = @@IDENTITY)"
        Me.SqlInsertCommand35.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Name", System.Data.SqlDbType.VarChar, 50, "Name"))
        '
        'SqlUpdateCommand35
        '
        Me.SqlUpdateCommand35.CommandText = "UPDATE EntitySets SET Name = @Name WHERE (EntitySetID = @Original_EntitySetID) AN" & _
            "D (Name = @Original_Name OR @Original_Name IS NULL AND Name IS NULL); SELECT Ent" & _
            "itySetID, Name FROM EntitySets WHERE (EntitySetID = @EntitySetID)"
        Me.SqlUpdateCommand35.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Name", System.Data.SqlDbType.VarChar, 50, "Name"))
        Me.SqlUpdateCommand35.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_EntitySetID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EntitySetID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand35.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Name", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Name", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand35.Parameters.Add(New System.Data.SqlClient.SqlParameter("@EntitySetID", System.Data.SqlDbType.Int, 4, "EntitySetID"))
        '
        'SqlDeleteCommand35
        '
        Me.SqlDeleteCommand35.CommandText = "DELETE FROM EntitySets WHERE (EntitySetID = @Original_EntitySetID) AND (Name = @O" & _
            "riginal_Name OR @Original_Name IS NULL AND Name IS NULL)"
        Me.SqlDeleteCommand35.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_EntitySetID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EntitySetID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand35.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Name", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Name", System.Data.DataRowVersion.Original, Nothing))
        '
        'daEntitySets
        '
        Me.daEntitySets.DeleteCommand = Me.SqlDeleteCommand35
        Me.daEntitySets.InsertCommand = Me.SqlInsertCommand35
        Me.daEntitySets.SelectCommand = Me.SqlSelectCommand35
        Me.daEntitySets.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "EntitySets", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("EntitySetID", "EntitySetID"), New System.Data.Common.DataColumnMapping("Name", "Name")})})
        Me.daEntitySets.UpdateCommand = Me.SqlUpdateCommand35
        '
        'SqlSelectCommand25
        '
        Me.SqlSelectCommand25.CommandText = "SELECT VendorProductID, ProductID, EntityID, PurchaseName, SKU, PurchaseUnit, Sal" & _
            "ePiecesPerUnit, VendorPrice, IsOutOfStock, IsActive, OverrideImportQty FROM Vendo" & _
            "rProducts"
        '
        'SqlInsertCommand25
        '
        Me.SqlInsertCommand25.CommandText = "INSERT INTO VendorProducts(ProductID, EntityID, PurchaseName, SKU, PurchaseUnit, " & _
            "SalePiecesPerUnit, VendorPrice, IsOutOfStock, IsActive, OverrideImportQty) VALUES" & _
            " (@ProductID, @EntityID, @PurchaseName, @SKU, @PurchaseUnit, @SalePiecesPerUnit," & _
            " @VendorPrice, @IsOutOfStock, @IsActive, @OverrideImportQty); SELECT VendorProdu" & _
            "ctID, ProductID, EntityID, PurchaseName, SKU, PurchaseUnit, SalePiecesPerUnit, Ve" & _
            "ndorPrice, IsOutOfStock, IsActive, OverrideImportQty FROM VendorProducts WHERE (V" & _
            "endorProductID = @@IDENTITY)"
        Me.SqlInsertCommand25.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ProductID", System.Data.SqlDbType.Int, 4, "ProductID"))
        Me.SqlInsertCommand25.Parameters.Add(New System.Data.SqlClient.SqlParameter("@EntityID", System.Data.SqlDbType.Int, 4, "EntityID"))
        Me.SqlInsertCommand25.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PurchaseName", System.Data.SqlDbType.VarChar, 500, "PurchaseName"))
        Me.SqlInsertCommand25.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SKU", System.Data.SqlDbType.VarChar, 50, "SKU"))
        Me.SqlInsertCommand25.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PurchaseUnit", System.Data.SqlDbType.Int, 4, "PurchaseUnit"))
        Me.SqlInsertCommand25.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SalePiecesPerUnit", System.Data.SqlDbType.Int, 4, "SalePiecesPerUnit"))
        Me.SqlInsertCommand25.Parameters.Add(New System.Data.SqlClient.SqlParameter("@VendorPrice", System.Data.SqlDbType.Int, 4, "VendorPrice"))
        Me.SqlInsertCommand25.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsOutOfStock", System.Data.SqlDbType.Bit, 1, "IsOutOfStock"))
        Me.SqlInsertCommand25.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsActive", System.Data.SqlDbType.Bit, 1, "IsActive"))
        Me.SqlInsertCommand25.Parameters.Add(New System.Data.SqlClient.SqlParameter("@OverrideImportQty", System.Data.SqlDbType.Bit, 1, "OverrideImportQty"))
        '
        'SqlUpdateCommand25
        '
        Me.SqlUpdateCommand25.CommandText = "UPDATE VendorProducts SET ProductID = @ProductID, EntityID = @EntityID, PurchaseNa" & _
            "me = @PurchaseName, SKU = @SKU, PurchaseUnit = @PurchaseUnit, SalePiecesPerUnit =" & _
            " @SalePiecesPerUnit, VendorPrice = @VendorPrice, IsOutOfStock = @IsOutOfStock, Is" & _
            "Active = @IsActive, OverrideImportQty = @OverrideImportQty WHERE (VendorProductI" & _
            "D = @Original_VendorProductID) AND (EntityID = @Original_EntityID) AND (IsActive " & _
            "= @Original_IsActive) AND (IsOutOfStock = @Original_IsOutOfStock) AND (OverrideIm" & _
            "portQty = @Original_OverrideImportQty) AND (ProductID = @Original_ProductID) AND " & _
            "(PurchaseName = @Original_PurchaseName) AND (PurchaseUnit = @Original_PurchaseUni" & _
            "t) AND (SKU = @Original_SKU) AND (SalePiecesPerUnit = @Original_SalePiecesPerUnit" & _
            ") AND (VendorPrice = @Original_VendorPrice); SELECT VendorProductID, ProductID, E" & _
            "ntityID, PurchaseName, SKU, PurchaseUnit, SalePiecesPerUnit, VendorPrice, IsOutOf" & _
            "Stock, IsActive, OverrideImportQty FROM VendorProducts WHERE (VendorProductID = @" & _
            "VendorProductID)"
        Me.SqlUpdateCommand25.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ProductID", System.Data.SqlDbType.Int, 4, "ProductID"))
        Me.SqlUpdateCommand25.Parameters.Add(New System.Data.SqlClient.SqlParameter("@EntityID", System.Data.SqlDbType.Int, 4, "EntityID"))
        Me.SqlUpdateCommand25.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PurchaseName", System.Data.SqlDbType.VarChar, 500, "PurchaseName"))
        Me.SqlUpdateCommand25.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SKU", System.Data.SqlDbType.VarChar, 50, "SKU"))
        Me.SqlUpdateCommand25.Parameters.Add(New System.Data.SqlClient.SqlParameter("@PurchaseUnit", System.Data.SqlDbType.Int, 4, "PurchaseUnit"))
        Me.SqlUpdateCommand25.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SalePiecesPerUnit", System.Data.SqlDbType.Int, 4, "SalePiecesPerUnit"))
        Me.SqlUpdateCommand25.Parameters.Add(New System.Data.SqlClient.SqlParameter("@VendorPrice", System.Data.SqlDbType.Int, 4, "VendorPrice"))
        Me.SqlUpdateCommand25.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsOutOfStock", System.Data.SqlDbType.Bit, 1, "IsOutOfStock"))
        Me.SqlUpdateCommand25.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsActive", System.Data.SqlDbType.Bit, 1, "IsActive"))
        Me.SqlUpdateCommand25.Parameters.Add(New System.Data.SqlClient.SqlParameter("@OverrideImportQty", System.Data.SqlDbType.Bit, 1, "OverrideImportQty"))
        Me.SqlUpdateCommand25.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_VendorProductID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "VendorProductID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand25.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_EntityID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EntityID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand25.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsActive", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsActive", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand25.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsOutOfStock", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsOutOfStock", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand25.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_OverrideImportQty", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "OverrideImportQty", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand25.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ProductID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ProductID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand25.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PurchaseName", System.Data.SqlDbType.VarChar, 500, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PurchaseName", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand25.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PurchaseUnit", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PurchaseUnit", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand25.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_SKU", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SKU", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand25.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_SalePiecesPerUnit", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SalePiecesPerUnit", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand25.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_VendorPrice", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "VendorPrice", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand25.Parameters.Add(New System.Data.SqlClient.SqlParameter("@VendorProductID", System.Data.SqlDbType.Int, 4, "VendorProductID"))
        '
        'SqlDeleteCommand25
        '
        Me.SqlDeleteCommand25.CommandText = "DELETE FROM VendorProducts WHERE (VendorProductID = @Original_VendorProductID) AN" & _
            "D (EntityID = @Original_EntityID) AND (IsActive = @Original_IsActive) AND (IsOutO" & _
            "fStock = @Original_IsOutOfStock) AND (OverrideImportQty = @Original_OverrideImpor" & _
            "tQty) AND (ProductID = @Original_ProductID) AND (PurchaseName = @Original_Purchas" & _
            "eName) AND (PurchaseUnit = @Original_PurchaseUnit) AND (SKU = @Original_SKU) AND " & _
            "(SalePiecesPerUnit = @Original_SalePiecesPerUnit) AND (VendorPrice = @Original_Ve" & _
            "ndorPrice)"
        Me.SqlDeleteCommand25.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_VendorProductID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "VendorProductID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand25.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_EntityID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "EntityID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand25.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsActive", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsActive", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand25.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsOutOfStock", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsOutOfStock", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand25.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_OverrideImportQty", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "OverrideImportQty", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand25.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ProductID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ProductID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand25.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PurchaseName", System.Data.SqlDbType.VarChar, 500, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PurchaseName", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand25.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_PurchaseUnit", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PurchaseUnit", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand25.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_SKU", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SKU", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand25.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_SalePiecesPerUnit", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SalePiecesPerUnit", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand25.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_VendorPrice", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "VendorPrice", System.Data.DataRowVersion.Original, Nothing))
        '
        'daVendorProducts
        '
        Me.daVendorProducts.DeleteCommand = Me.SqlDeleteCommand25
        Me.daVendorProducts.InsertCommand = Me.SqlInsertCommand25
        Me.daVendorProducts.SelectCommand = Me.SqlSelectCommand25
        Me.daVendorProducts.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "VendorProducts", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("VendorProductID", "VendorProductID"), New System.Data.Common.DataColumnMapping("ProductID", "ProductID"), New System.Data.Common.DataColumnMapping("EntityID", "EntityID"), New System.Data.Common.DataColumnMapping("PurchaseName", "PurchaseName"), New System.Data.Common.DataColumnMapping("SKU", "SKU"), New System.Data.Common.DataColumnMapping("PurchaseUnit", "PurchaseUnit"), New System.Data.Common.DataColumnMapping("SalePiecesPerUnit", "SalePiecesPerUnit"), New System.Data.Common.DataColumnMapping("VendorPrice", "VendorPrice"), New System.Data.Common.DataColumnMapping("IsOutOfStock", "IsOutOfStock"), New System.Data.Common.DataColumnMapping("IsActive", "IsActive"), New System.Data.Common.DataColumnMapping("OverrideImportQty", "OverrideImportQty")})})
        Me.daVendorProducts.UpdateCommand = Me.SqlUpdateCommand25
        '
        'SqlSelectCommand37
        '
        Me.SqlSelectCommand37.CommandText = "SELECT IVRCallID, DateCallStart, DateCallEnd, CallSeconds, CallHour, EntityID FRO" & _
            "M IVRCalls"
    End Sub

End Class
