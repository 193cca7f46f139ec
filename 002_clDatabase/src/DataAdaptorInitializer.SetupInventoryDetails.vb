Option Explicit On

Imports System.Data.SqlClient

Partial Public Class DataAdaptorInitializer
    Inherits ComponentModel.Component

#Region " Designer Generated Code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart17()
        '
        'SqlInsertCommand28
        '
        Me.SqlInsertCommand28.CommandText = "INSERT INTO InventoryDetails(CustomerSiteID, TransactionID, CustomerEntityID, Ve" & _
        "ndorProductID, ProductID, Type, UnitsReceived, UnitsOrdered, UnitRcvTotalAmount, " & _
        "UnitOrderTotalAmount, QtyReceived, QtyOrdered, ResidentPrice, VendorPrice, UnitPr" & _
        "ice, SubTotalAmount, TaxAmount, TotalAmount, LineMessage, ProductOrderCode, Purch" & _
        "aseName, SKU, PurchaseUnit, SalePiecesPerUnit, TaxRate, DateOrdered, DateReceived" & _
        ", PurchaseGroupName, PurchaseGroupCode, PurchaseNameSpanish, ResidentQtyRequested" & _
        ", RequestQty, QtyShipped, QtyScanShipped, CreditReference, AccountNumber, SubAcco" & _
        "unt, BlanketAward, ExpiryDate, TaxRate2, TaxRate3, TaxRate4, TaxAmount2, TaxAmoun" & _
        "t3, TaxAmount4, TaxAmountShipped, TaxAmountPriority, CreditReason) VALUES (@Custo" & _
        "merSiteID, @TransactionID, @CustomerEntityID, @VendorProductID, @ProductID, @Type" & _
        ", @UnitsReceived, @UnitsOrdered, @UnitRcvTotalAmount, @UnitOrderTotalAmount, @Qty" & _
        "Received, @QtyOrdered, @ResidentPrice, @VendorPrice, @UnitPrice, @SubTotalAmount," & _
        " @TaxAmount, @TotalAmount, @LineMessage, @ProductOrderCode, @PurchaseName, @SKU, " & _
        "@PurchaseUnit, @SalePiecesPerUnit, @TaxRate, @DateOrdered, @DateReceived, @Purcha" & _
        "seGroupName, @PurchaseGroupCode, @PurchaseNameSpanish, @ResidentQtyRequested, @Re" & _
        "questQty, @QtyShipped, @QtyScanShipped, @CreditReference, @AccountNumber, @SubAcc" & _
        "ount, @BlanketAward, @ExpiryDate, @TaxRate2, @TaxRate3, @TaxRate4, @TaxAmount2, @" & _
        "TaxAmount3, @TaxAmount4, @TaxAmountShipped, @TaxAmountPriority, @CreditReason); S" & _
        "ELECT InventoryDetailID, CustomerSiteID, TransactionID, CustomerEntityID, VendorP" & _
        "roductID, ProductID, Type, UnitsReceived, UnitsOrdered, UnitRcvTotalAmount, UnitO" & _
        "rderTotalAmount, QtyReceived, QtyOrdered, ResidentPrice, VendorPrice, UnitPrice, " & _
        "SubTotalAmount, TaxAmount, TotalAmount, LineMessage, ProductOrderCode, PurchaseNa" & _
        "me, SKU, PurchaseUnit, SalePiecesPerUnit, TaxRate, DateOrdered, DateReceived, Pur" & _
        "chaseGroupName, PurchaseGroupCode, PurchaseNameSpanish, ResidentQtyRequested, Req" & _
        "uestQty, QtyShipped, QtyScanShipped, CreditReference, AccountNumber, SubAccount, " & _
        "BlanketAward, ExpiryDate, TaxRate2, TaxRate3, TaxRate4, TaxAmount2, TaxAmount3, T" & _
        "axAmount4, TaxAmountShipped, TaxAmountPriority, CreditReason FROM InventoryDetail" & _
        "s WHERE (InventoryDetailID = @@IDENTITY)"
        Me.SqlInsertCommand28.Parameters.Add(New SqlClient.SqlParameter("@CustomerSiteID", SqlDbType.Int, 4, "CustomerSiteID"))
        Me.SqlInsertCommand28.Parameters.Add(New SqlClient.SqlParameter("@TransactionID", SqlDbType.Int, 4, "TransactionID"))
        Me.SqlInsertCommand28.Parameters.Add(New SqlClient.SqlParameter("@CustomerEntityID", SqlDbType.Int, 4, "CustomerEntityID"))
        Me.SqlInsertCommand28.Parameters.Add(New SqlClient.SqlParameter("@VendorProductID", SqlDbType.Int, 4, "VendorProductID"))
        Me.SqlInsertCommand28.Parameters.Add(New SqlClient.SqlParameter("@ProductID", SqlDbType.Int, 4, "ProductID"))
        Me.SqlInsertCommand28.Parameters.Add(New SqlClient.SqlParameter("@Type", SqlDbType.Int, 4, "Type"))
        Me.SqlInsertCommand28.Parameters.Add(New SqlClient.SqlParameter("@UnitsReceived", SqlDbType.Decimal, 5, System.Data.ParameterDirection.Input, False, CType(9, Byte), CType(2, Byte), "UnitsReceived", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlInsertCommand28.Parameters.Add(New SqlClient.SqlParameter("@UnitsOrdered", SqlDbType.Decimal, 5, System.Data.ParameterDirection.Input, False, CType(9, Byte), CType(2, Byte), "UnitsOrdered", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlInsertCommand28.Parameters.Add(New SqlClient.SqlParameter("@UnitRcvTotalAmount", SqlDbType.Int, 4, "UnitRcvTotalAmount"))
        Me.SqlInsertCommand28.Parameters.Add(New SqlClient.SqlParameter("@UnitOrderTotalAmount", SqlDbType.Int, 4, "UnitOrderTotalAmount"))
        Me.SqlInsertCommand28.Parameters.Add(New SqlClient.SqlParameter("@QtyReceived", SqlDbType.Int, 4, "QtyReceived"))
        Me.SqlInsertCommand28.Parameters.Add(New SqlClient.SqlParameter("@QtyOrdered", SqlDbType.Int, 4, "QtyOrdered"))
        Me.SqlInsertCommand28.Parameters.Add(New SqlClient.SqlParameter("@ResidentPrice", SqlDbType.Int, 4, "ResidentPrice"))
        Me.SqlInsertCommand28.Parameters.Add(New SqlClient.SqlParameter("@VendorPrice", SqlDbType.Int, 4, "VendorPrice"))
        Me.SqlInsertCommand28.Parameters.Add(New SqlClient.SqlParameter("@UnitPrice", SqlDbType.Int, 4, "UnitPrice"))
        Me.SqlInsertCommand28.Parameters.Add(New SqlClient.SqlParameter("@SubTotalAmount", SqlDbType.Int, 4, "SubTotalAmount"))
        Me.SqlInsertCommand28.Parameters.Add(New SqlClient.SqlParameter("@TaxAmount", SqlDbType.Int, 4, "TaxAmount"))
        Me.SqlInsertCommand28.Parameters.Add(New SqlClient.SqlParameter("@TotalAmount", SqlDbType.Int, 4, "TotalAmount"))
        Me.SqlInsertCommand28.Parameters.Add(New SqlClient.SqlParameter("@LineMessage", SqlDbType.VarChar, 500, "LineMessage"))
        Me.SqlInsertCommand28.Parameters.Add(New SqlClient.SqlParameter("@ProductOrderCode", SqlDbType.Int, 4, "ProductOrderCode"))
        Me.SqlInsertCommand28.Parameters.Add(New SqlClient.SqlParameter("@PurchaseName", SqlDbType.VarChar, 500, "PurchaseName"))
        Me.SqlInsertCommand28.Parameters.Add(New SqlClient.SqlParameter("@SKU", SqlDbType.VarChar, 50, "SKU"))
        Me.SqlInsertCommand28.Parameters.Add(New SqlClient.SqlParameter("@PurchaseUnit", SqlDbType.Int, 4, "PurchaseUnit"))
        Me.SqlInsertCommand28.Parameters.Add(New SqlClient.SqlParameter("@SalePiecesPerUnit", SqlDbType.Int, 4, "SalePiecesPerUnit"))
        Me.SqlInsertCommand28.Parameters.Add(New SqlClient.SqlParameter("@TaxRate", SqlDbType.Int, 4, "TaxRate"))
        Me.SqlInsertCommand28.Parameters.Add(New SqlClient.SqlParameter("@DateOrdered", SqlDbType.DateTime, 8, "DateOrdered"))
        Me.SqlInsertCommand28.Parameters.Add(New SqlClient.SqlParameter("@DateReceived", SqlDbType.DateTime, 8, "DateReceived"))
        Me.SqlInsertCommand28.Parameters.Add(New SqlClient.SqlParameter("@PurchaseGroupName", SqlDbType.VarChar, 20, "PurchaseGroupName"))
        Me.SqlInsertCommand28.Parameters.Add(New SqlClient.SqlParameter("@PurchaseGroupCode", SqlDbType.Int, 4, "PurchaseGroupCode"))
        Me.SqlInsertCommand28.Parameters.Add(New SqlClient.SqlParameter("@PurchaseNameSpanish", SqlDbType.VarChar, 500, "PurchaseNameSpanish"))
        Me.SqlInsertCommand28.Parameters.Add(New SqlClient.SqlParameter("@ResidentQtyRequested", SqlDbType.Int, 4, "ResidentQtyRequested"))
        Me.SqlInsertCommand28.Parameters.Add(New SqlClient.SqlParameter("@RequestQty", SqlDbType.Int, 4, "RequestQty"))
        Me.SqlInsertCommand28.Parameters.Add(New SqlClient.SqlParameter("@QtyShipped", SqlDbType.Int, 4, "QtyShipped"))
        Me.SqlInsertCommand28.Parameters.Add(New SqlClient.SqlParameter("@QtyScanShipped", SqlDbType.Int, 4, "QtyScanShipped"))
        Me.SqlInsertCommand28.Parameters.Add(New SqlClient.SqlParameter("@CreditReference", SqlDbType.VarChar, 30, "CreditReference"))
        Me.SqlInsertCommand28.Parameters.Add(New SqlClient.SqlParameter("@AccountNumber", SqlDbType.VarChar, 30, "AccountNumber"))
        Me.SqlInsertCommand28.Parameters.Add(New SqlClient.SqlParameter("@SubAccount", SqlDbType.VarChar, 30, "SubAccount"))
        Me.SqlInsertCommand28.Parameters.Add(New SqlClient.SqlParameter("@BlanketAward", SqlDbType.VarChar, 30, "BlanketAward"))
        Me.SqlInsertCommand28.Parameters.Add(New SqlClient.SqlParameter("@ExpiryDate", SqlDbType.DateTime, 8, "ExpiryDate"))
        Me.SqlInsertCommand28.Parameters.Add(New SqlClient.SqlParameter("@TaxRate2", SqlDbType.Int, 4, "TaxRate2"))
        Me.SqlInsertCommand28.Parameters.Add(New SqlClient.SqlParameter("@TaxRate3", SqlDbType.Int, 4, "TaxRate3"))
        Me.SqlInsertCommand28.Parameters.Add(New SqlClient.SqlParameter("@TaxRate4", SqlDbType.Int, 4, "TaxRate4"))
        Me.SqlInsertCommand28.Parameters.Add(New SqlClient.SqlParameter("@TaxAmount2", SqlDbType.Int, 4, "TaxAmount2"))
        Me.SqlInsertCommand28.Parameters.Add(New SqlClient.SqlParameter("@TaxAmount3", SqlDbType.Int, 4, "TaxAmount3"))
        Me.SqlInsertCommand28.Parameters.Add(New SqlClient.SqlParameter("@TaxAmount4", SqlDbType.Int, 4, "TaxAmount4"))
        Me.SqlInsertCommand28.Parameters.Add(New SqlClient.SqlParameter("@TaxAmountShipped", SqlDbType.Int, 4, "TaxAmountShipped"))
        Me.SqlInsertCommand28.Parameters.Add(New SqlClient.SqlParameter("@TaxAmountPriority", SqlDbType.Bit, 1, "TaxAmountPriority"))
        Me.SqlInsertCommand28.Parameters.Add(New SqlClient.SqlParameter("@CreditReason", SqlDbType.Int, 4, "CreditReason"))
        '
        'SqlUpdateCommand28
        '
        Me.SqlUpdateCommand28.CommandText = "UPDATE InventoryDetails SET CustomerSiteID = @CustomerSiteID, TransactionID = @Tr" & _
        "ansactionID, CustomerEntityID = @CustomerEntityID, VendorProductID = @VendorProdu" & _
        "ctID, ProductID = @ProductID, Type = @Type, UnitsReceived = @UnitsReceived, Units" & _
        "Ordered = @UnitsOrdered, UnitRcvTotalAmount = @UnitRcvTotalAmount, UnitOrderTotal" & _
        "Amount = @UnitOrderTotalAmount, QtyReceived = @QtyReceived, QtyOrdered = @QtyOrde" & _
        "red, ResidentPrice = @ResidentPrice, VendorPrice = @VendorPrice, UnitPrice = @Unit" & _
        "Price, SubTotalAmount = @SubTotalAmount, TaxAmount = @TaxAmount, TotalAmount = @To" & _
        "talAmount, LineMessage = @LineMessage, ProductOrderCode = @ProductOrderCode, Purch" & _
        "aseName = @PurchaseName, SKU = @SKU, PurchaseUnit = @PurchaseUnit, SalePiecesPerUn" & _
        "it = @SalePiecesPerUnit, TaxRate = @TaxRate, DateOrdered = @DateOrdered, DateRecei" & _
        "ved = @DateReceived, PurchaseGroupName = @PurchaseGroupName, PurchaseGroupCode = @" & _
        "PurchaseGroupCode, PurchaseNameSpanish = @PurchaseNameSpanish, ResidentQtyRequeste" & _
        "d = @ResidentQtyRequested, RequestQty = @RequestQty, QtyShipped = @QtyShipped, Qty" & _
        "ScanShipped = @QtyScanShipped, CreditReference = @CreditReference, AccountNumber =" & _
        " @AccountNumber, SubAccount = @SubAccount, BlanketAward = @BlanketAward, ExpiryDat" & _
        "e = @ExpiryDate, TaxRate2 = @TaxRate2, TaxRate3 = @TaxRate3, TaxRate4 = @TaxRate4," & _
        " TaxAmount2 = @TaxAmount2, TaxAmount3 = @TaxAmount3, TaxAmount4 = @TaxAmount4, Ta" & _
        "xAmountShipped = @TaxAmountShipped, TaxAmountPriority = @TaxAmountPriority, Credit" & _
        "Reason = @CreditReason WHERE (InventoryDetailID = @Original_InventoryDetailID) AND" & _
        " (AccountNumber = @Original_AccountNumber) AND (BlanketAward = @Original_BlanketA" & _
        "ward) AND (CreditReason = @Original_CreditReason OR @Original_CreditReason IS NUL" & _
        "L AND CreditReason IS NULL) AND (CreditReference = @Original_CreditReference) AND" & _
        " (CustomerEntityID = @Original_CustomerEntityID) AND (CustomerSiteID = @Original_" & _
        "CustomerSiteID) AND (DateOrdered = @Original_DateOrdered) AND (DateReceived = @Or" & _
        "iginal_DateReceived) AND (ExpiryDate = @Original_ExpiryDate) AND (LineMessage = @" & _
        "Original_LineMessage) AND (ProductID = @Original_ProductID) AND (ProductOrderCode" & _
        " = @Original_ProductOrderCode) AND (PurchaseGroupCode = @Original_PurchaseGroupCo" & _
        "de) AND (PurchaseGroupName = @Original_PurchaseGroupName) AND (PurchaseName = @Or" & _
        "iginal_PurchaseName) AND (PurchaseNameSpanish = @Original_PurchaseNameSpanish) AN" & _
        "D (PurchaseUnit = @Original_PurchaseUnit) AND (QtyOrdered = @Original_QtyOrdered)" & _
        " AND (QtyReceived = @Original_QtyReceived) AND (QtyScanShipped = @Original_QtyScan" & _
        "Shipped) AND (QtyShipped = @Original_QtyShipped) AND (RequestQty = @Original_Reque" & _
        "stQty) AND (ResidentPrice = @Original_ResidentPrice) AND (ResidentQtyRequested = " & _
        "@Original_ResidentQtyRequested) AND (SKU = @Original_SKU) AND (SalePiecesPerUnit " & _
        "= @Original_SalePiecesPerUnit) AND (SubAccount = @Original_SubAccount) AND (SubTot" & _
        "alAmount = @Original_SubTotalAmount) AND (TaxAmount = @Original_TaxAmount) AND (Ta" & _
        "xAmount2 = @Original_TaxAmount2) AND (TaxAmount3 = @Original_TaxAmount3) AND (TaxA" & _
        "mount4 = @Original_TaxAmount4) AND (TaxAmountPriority = @Original_TaxAmountPriorit" & _
        "y OR @Original_TaxAmountPriority IS NULL AND TaxAmountPriority IS NULL) AND (TaxAm" & _
        "ountShipped = @Original_TaxAmountShipped OR @Original_TaxAmountShipped IS NULL AND" & _
        " TaxAmountShipped IS NULL) AND (TaxRate = @Original_TaxRate) AND (TaxRate2 = @Orig" & _
        "inal_TaxRate2) AND (TaxRate3 = @Original_TaxRate3) AND (TaxRate4 = @Original_TaxRa" & _
        "te4) AND (TotalAmount = @Original_TotalAmount) AND (TransactionID = @Original_Tran" & _
        "sactionID) AND (Type = @Original_Type) AND (UnitOrderTotalAmount = @Original_UnitO" & _
        "rderTotalAmount) AND (UnitPrice = @Original_UnitPrice) AND (UnitRcvTotalAmount = @" & _
        "Original_UnitRcvTotalAmount) AND (UnitsOrdered = @Original_UnitsOrdered) AND (Unit" & _
        "sReceived = @Original_UnitsReceived) AND (VendorPrice = @Original_VendorPrice) AND" & _
        " (VendorProductID = @Original_VendorProductID); SELECT InventoryDetailID, Customer" & _
        "SiteID, TransactionID, CustomerEntityID, VendorProductID, ProductID, Type, UnitsRe" & _
        "ceived, UnitsOrdered, UnitRcvTotalAmount, UnitOrderTotalAmount, QtyReceived, QtyOr" & _
        "dered, ResidentPrice, VendorPrice, UnitPrice, SubTotalAmount, TaxAmount, TotalAmou" & _
        "nt, LineMessage, ProductOrderCode, PurchaseName, SKU, PurchaseUnit, SalePiecesPerU" & _
        "nit, TaxRate, DateOrdered, DateReceived, PurchaseGroupName, PurchaseGroupCode, Pur" & _
        "chaseNameSpanish, ResidentQtyRequested, RequestQty, QtyShipped, QtyScanShipped, Cr" & _
        "editReference, AccountNumber, SubAccount, BlanketAward, ExpiryDate, TaxRate2, TaxR" & _
        "ate3, TaxRate4, TaxAmount2, TaxAmount3, TaxAmount4, TaxAmountShipped, TaxAmountPri" & _
        "ority, CreditReason FROM InventoryDetails WHERE (InventoryDetailID = @InventoryDet" & _
        "ailID)"
        Me.SqlUpdateCommand28.Parameters.Add(New SqlClient.SqlParameter("@CustomerSiteID", SqlDbType.Int, 4, "CustomerSiteID"))
        Me.SqlUpdateCommand28.Parameters.Add(New SqlClient.SqlParameter("@TransactionID", SqlDbType.Int, 4, "TransactionID"))
        Me.SqlUpdateCommand28.Parameters.Add(New SqlClient.SqlParameter("@CustomerEntityID", SqlDbType.Int, 4, "CustomerEntityID"))
        Me.SqlUpdateCommand28.Parameters.Add(New SqlClient.SqlParameter("@VendorProductID", SqlDbType.Int, 4, "VendorProductID"))
        Me.SqlUpdateCommand28.Parameters.Add(New SqlClient.SqlParameter("@ProductID", SqlDbType.Int, 4, "ProductID"))
        Me.SqlUpdateCommand28.Parameters.Add(New SqlClient.SqlParameter("@Type", SqlDbType.Int, 4, "Type"))
        Me.SqlUpdateCommand28.Parameters.Add(New SqlClient.SqlParameter("@UnitsReceived", SqlDbType.Decimal, 5, System.Data.ParameterDirection.Input, False, CType(9, Byte), CType(2, Byte), "UnitsReceived", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlUpdateCommand28.Parameters.Add(New SqlClient.SqlParameter("@UnitsOrdered", SqlDbType.Decimal, 5, System.Data.ParameterDirection.Input, False, CType(9, Byte), CType(2, Byte), "UnitsOrdered", System.Data.DataRowVersion.Current, Nothing))
        Me.SqlUpdateCommand28.Parameters.Add(New SqlClient.SqlParameter("@UnitRcvTotalAmount", SqlDbType.Int, 4, "UnitRcvTotalAmount"))
        Me.SqlUpdateCommand28.Parameters.Add(New SqlClient.SqlParameter("@UnitOrderTotalAmount", SqlDbType.Int, 4, "UnitOrderTotalAmount"))
        Me.SqlUpdateCommand28.Parameters.Add(New SqlClient.SqlParameter("@QtyReceived", SqlDbType.Int, 4, "QtyReceived"))
        Me.SqlUpdateCommand28.Parameters.Add(New SqlClient.SqlParameter("@QtyOrdered", SqlDbType.Int, 4, "QtyOrdered"))
        Me.SqlUpdateCommand28.Parameters.Add(New SqlClient.SqlParameter("@ResidentPrice", SqlDbType.Int, 4, "ResidentPrice"))
        Me.SqlUpdateCommand28.Parameters.Add(New SqlClient.SqlParameter("@VendorPrice", SqlDbType.Int, 4, "VendorPrice"))
        Me.SqlUpdateCommand28.Parameters.Add(New SqlClient.SqlParameter("@UnitPrice", SqlDbType.Int, 4, "UnitPrice"))
        Me.SqlUpdateCommand28.Parameters.Add(New SqlClient.SqlParameter("@SubTotalAmount", SqlDbType.Int, 4, "SubTotalAmount"))
        Me.SqlUpdateCommand28.Parameters.Add(New SqlClient.SqlParameter("@TaxAmount", SqlDbType.Int, 4, "TaxAmount"))
        Me.SqlUpdateCommand28.Parameters.Add(New SqlClient.SqlParameter("@TotalAmount", SqlDbType.Int, 4, "TotalAmount"))
        Me.SqlUpdateCommand28.Parameters.Add(New SqlClient.SqlParameter("@LineMessage", SqlDbType.VarChar, 500, "LineMessage"))
        Me.SqlUpdateCommand28.Parameters.Add(New SqlClient.SqlParameter("@ProductOrderCode", SqlDbType.Int, 4, "ProductOrderCode"))
        Me.SqlUpdateCommand28.Parameters.Add(New SqlClient.SqlParameter("@PurchaseName", SqlDbType.VarChar, 500, "PurchaseName"))
        Me.SqlUpdateCommand28.Parameters.Add(New SqlClient.SqlParameter("@SKU", SqlDbType.VarChar, 50, "SKU"))
        Me.SqlUpdateCommand28.Parameters.Add(New SqlClient.SqlParameter("@PurchaseUnit", SqlDbType.Int, 4, "PurchaseUnit"))
        Me.SqlUpdateCommand28.Parameters.Add(New SqlClient.SqlParameter("@SalePiecesPerUnit", SqlDbType.Int, 4, "SalePiecesPerUnit"))
        Me.SqlUpdateCommand28.Parameters.Add(New SqlClient.SqlParameter("@TaxRate", SqlDbType.Int, 4, "TaxRate"))
        Me.SqlUpdateCommand28.Parameters.Add(New SqlClient.SqlParameter("@DateOrdered", SqlDbType.DateTime, 8, "DateOrdered"))
        Me.SqlUpdateCommand28.Parameters.Add(New SqlClient.SqlParameter("@DateReceived", SqlDbType.DateTime, 8, "DateReceived"))
        Me.SqlUpdateCommand28.Parameters.Add(New SqlClient.SqlParameter("@PurchaseGroupName", SqlDbType.VarChar, 20, "PurchaseGroupName"))
        Me.SqlUpdateCommand28.Parameters.Add(New SqlClient.SqlParameter("@PurchaseGroupCode", SqlDbType.Int, 4, "PurchaseGroupCode"))
        Me.SqlUpdateCommand28.Parameters.Add(New SqlClient.SqlParameter("@PurchaseNameSpanish", SqlDbType.VarChar, 500, "PurchaseNameSpanish"))
        Me.SqlUpdateCommand28.Parameters.Add(New SqlClient.SqlParameter("@ResidentQtyRequested", SqlDbType.Int, 4, "ResidentQtyRequested"))
        Me.SqlUpdateCommand28.Parameters.Add(New SqlClient.SqlParameter("@RequestQty", SqlDbType.Int, 4, "RequestQty"))
        Me.SqlUpdateCommand28.Parameters.Add(New SqlClient.SqlParameter("@QtyShipped", SqlDbType.Int, 4, "QtyShipped"))
        Me.SqlUpdateCommand28.Parameters.Add(New SqlClient.SqlParameter("@QtyScanShipped", SqlDbType.Int, 4, "QtyScanShipped"))
        Me.SqlUpdateCommand28.Parameters.Add(New SqlClient.SqlParameter("@CreditReference", SqlDbType.VarChar, 30, "CreditReference"))
        Me.SqlUpdateCommand28.Parameters.Add(New SqlClient.SqlParameter("@AccountNumber", SqlDbType.VarChar, 30, "AccountNumber"))
        Me.SqlUpdateCommand28.Parameters.Add(New SqlClient.SqlParameter("@SubAccount", SqlDbType.VarChar, 30, "SubAccount"))
        Me.SqlUpdateCommand28.Parameters.Add(New SqlClient.SqlParameter("@BlanketAward", SqlDbType.VarChar, 30, "BlanketAward"))
        Me.SqlUpdateCommand28.Parameters.Add(New SqlClient.SqlParameter("@ExpiryDate", SqlDbType.DateTime, 8, "ExpiryDate"))
        Me.SqlUpdateCommand28.Parameters.Add(New SqlClient.SqlParameter("@TaxRate2", SqlDbType.Int, 4, "TaxRate2"))
        Me.SqlUpdateCommand28.Parameters.Add(New SqlClient.SqlParameter("@TaxRate3", SqlDbType.Int, 4, "TaxRate3"))
        Me.SqlUpdateCommand28.Parameters.Add(New SqlClient.SqlParameter("@TaxRate4", SqlDbType.Int, 4, "TaxRate4"))
        Me.SqlUpdateCommand28.Parameters.Add(New SqlClient.SqlParameter("@TaxAmount2", SqlDbType.Int, 4, "TaxAmount2"))
        Me.SqlUpdateCommand28.Parameters.Add(New SqlClient.SqlParameter("@TaxAmount3", SqlDbType.Int, 4, "TaxAmount3"))
        Me.SqlUpdateCommand28.Parameters.Add(New SqlClient.SqlParameter("@TaxAmount4", SqlDbType.Int, 4, "TaxAmount4"))
        Me.SqlUpdateCommand28.Parameters.Add(New SqlClient.SqlParameter("@TaxAmountShipped", SqlDbType.Int, 4, "TaxAmountShipped"))
        Me.SqlUpdateCommand28.Parameters.Add(New SqlClient.SqlParameter("@TaxAmountPriority", SqlDbType.Bit, 1, "TaxAmountPriority"))
        Me.SqlUpdateCommand28.Parameters.Add(New SqlClient.SqlParameter("@CreditReason", SqlDbType.Int, 4, "CreditReason"))
        Me.SqlUpdateCommand28.Parameters.Add(New SqlClient.SqlParameter("@Original_InventoryDetailID", SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "InventoryDetailID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand28.Parameters.Add(New SqlClient.SqlParameter("@Original_AccountNumber", SqlDbType.VarChar, 30, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AccountNumber", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand28.Parameters.Add(New SqlClient.SqlParameter("@Original_BlanketAward", SqlDbType.VarChar, 30, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BlanketAward", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand28.Parameters.Add(New SqlClient.SqlParameter("@Original_CreditReason", SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CreditReason", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand28.Parameters.Add(New SqlClient.SqlParameter("@Original_CreditReference", SqlDbType.VarChar, 30, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CreditReference", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand28.Parameters.Add(New SqlClient.SqlParameter("@Original_CustomerEntityID", SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CustomerEntityID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand28.Parameters.Add(New SqlClient.SqlParameter("@Original_CustomerSiteID", SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CustomerSiteID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand28.Parameters.Add(New SqlClient.SqlParameter("@Original_DateOrdered", SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateOrdered", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand28.Parameters.Add(New SqlClient.SqlParameter("@Original_DateReceived", SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateReceived", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand28.Parameters.Add(New SqlClient.SqlParameter("@Original_ExpiryDate", SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ExpiryDate", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand28.Parameters.Add(New SqlClient.SqlParameter("@Original_LineMessage", SqlDbType.VarChar, 500, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "LineMessage", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand28.Parameters.Add(New SqlClient.SqlParameter("@Original_ProductID", SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ProductID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand28.Parameters.Add(New SqlClient.SqlParameter("@Original_ProductOrderCode", SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ProductOrderCode", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand28.Parameters.Add(New SqlClient.SqlParameter("@Original_PurchaseGroupCode", SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PurchaseGroupCode", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand28.Parameters.Add(New SqlClient.SqlParameter("@Original_PurchaseGroupName", SqlDbType.VarChar, 20, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PurchaseGroupName", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand28.Parameters.Add(New SqlClient.SqlParameter("@Original_PurchaseName", SqlDbType.VarChar, 500, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PurchaseName", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand28.Parameters.Add(New SqlClient.SqlParameter("@Original_PurchaseNameSpanish", SqlDbType.VarChar, 500, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PurchaseNameSpanish", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand28.Parameters.Add(New SqlClient.SqlParameter("@Original_PurchaseUnit", SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PurchaseUnit", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand28.Parameters.Add(New SqlClient.SqlParameter("@Original_QtyOrdered", SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "QtyOrdered", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand28.Parameters.Add(New SqlClient.SqlParameter("@Original_QtyReceived", SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "QtyReceived", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand28.Parameters.Add(New SqlClient.SqlParameter("@Original_QtyScanShipped", SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "QtyScanShipped", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand28.Parameters.Add(New SqlClient.SqlParameter("@Original_QtyShipped", SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "QtyShipped", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand28.Parameters.Add(New SqlClient.SqlParameter("@Original_RequestQty", SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "RequestQty", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand28.Parameters.Add(New SqlClient.SqlParameter("@Original_ResidentPrice", SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ResidentPrice", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand28.Parameters.Add(New SqlClient.SqlParameter("@Original_ResidentQtyRequested", SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ResidentQtyRequested", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand28.Parameters.Add(New SqlClient.SqlParameter("@Original_SKU", SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SKU", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand28.Parameters.Add(New SqlClient.SqlParameter("@Original_SalePiecesPerUnit", SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SalePiecesPerUnit", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand28.Parameters.Add(New SqlClient.SqlParameter("@Original_SubAccount", SqlDbType.VarChar, 30, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SubAccount", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand28.Parameters.Add(New SqlClient.SqlParameter("@Original_SubTotalAmount", SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SubTotalAmount", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand28.Parameters.Add(New SqlClient.SqlParameter("@Original_TaxAmount", SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxAmount", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand28.Parameters.Add(New SqlClient.SqlParameter("@Original_TaxAmount2", SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxAmount2", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand28.Parameters.Add(New SqlClient.SqlParameter("@Original_TaxAmount3", SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxAmount3", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand28.Parameters.Add(New SqlClient.SqlParameter("@Original_TaxAmount4", SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxAmount4", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand28.Parameters.Add(New SqlClient.SqlParameter("@Original_TaxAmountPriority", SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxAmountPriority", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand28.Parameters.Add(New SqlClient.SqlParameter("@Original_TaxAmountShipped", SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxAmountShipped", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand28.Parameters.Add(New SqlClient.SqlParameter("@Original_TaxRate", SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxRate", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand28.Parameters.Add(New SqlClient.SqlParameter("@Original_TaxRate2", SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxRate2", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand28.Parameters.Add(New SqlClient.SqlParameter("@Original_TaxRate3", SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxRate3", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand28.Parameters.Add(New SqlClient.SqlParameter("@Original_TaxRate4", SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxRate4", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand28.Parameters.Add(New SqlClient.SqlParameter("@Original_TotalAmount", SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TotalAmount", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand28.Parameters.Add(New SqlClient.SqlParameter("@Original_TransactionID", SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TransactionID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand28.Parameters.Add(New SqlClient.SqlParameter("@Original_Type", SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Type", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand28.Parameters.Add(New SqlClient.SqlParameter("@Original_UnitOrderTotalAmount", SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UnitOrderTotalAmount", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand28.Parameters.Add(New SqlClient.SqlParameter("@Original_UnitPrice", SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UnitPrice", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand28.Parameters.Add(New SqlClient.SqlParameter("@Original_UnitRcvTotalAmount", SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UnitRcvTotalAmount", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand28.Parameters.Add(New SqlClient.SqlParameter("@Original_UnitsOrdered", SqlDbType.Decimal, 5, System.Data.ParameterDirection.Input, False, CType(9, Byte), CType(2, Byte), "UnitsOrdered", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand28.Parameters.Add(New SqlClient.SqlParameter("@Original_UnitsReceived", SqlDbType.Decimal, 5, System.Data.ParameterDirection.Input, False, CType(9, Byte), CType(2, Byte), "UnitsReceived", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand28.Parameters.Add(New SqlClient.SqlParameter("@Original_VendorPrice", SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "VendorPrice", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand28.Parameters.Add(New SqlClient.SqlParameter("@Original_VendorProductID", SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "VendorProductID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand28.Parameters.Add(New SqlClient.SqlParameter("@InventoryDetailID", SqlDbType.Int, 4, "InventoryDetailID"))
        '
        'SqlDeleteCommand28
        '
        Me.SqlDeleteCommand28.CommandText = "DELETE FROM InventoryDetails WHERE (InventoryDetailID = @Original_InventoryDetail" & _
        "ID) AND (AccountNumber = @Original_AccountNumber) AND (BlanketAward = @Original_B" & _
        "lanketAward) AND (CreditReason = @Original_CreditReason OR @Original_CreditReason" & _
        " IS NULL AND CreditReason IS NULL) AND (CreditReference = @Original_CreditReferenc" & _
        "e) AND (CustomerEntityID = @Original_CustomerEntityID) AND (CustomerSiteID = @Orig" & _
        "inal_CustomerSiteID) AND (DateOrdered = @Original_DateOrdered) AND (DateReceived " & _
        "= @Original_DateReceived) AND (ExpiryDate = @Original_ExpiryDate) AND (LineMessage" & _
        " = @Original_LineMessage) AND (ProductID = @Original_ProductID) AND (ProductOrderC" & _
        "ode = @Original_ProductOrderCode) AND (PurchaseGroupCode = @Original_PurchaseGroup" & _
        "Code) AND (PurchaseGroupName = @Original_PurchaseGroupName) AND (PurchaseName = @O" & _
        "riginal_PurchaseName) AND (PurchaseNameSpanish = @Original_PurchaseNameSpanish) AN" & _
        "D (PurchaseUnit = @Original_PurchaseUnit) AND (QtyOrdered = @Original_QtyOrdered) A" & _
        "ND (QtyReceived = @Original_QtyReceived) AND (QtyScanShipped = @Original_QtyScanSh" & _
        "ipped) AND (QtyShipped = @Original_QtyShipped) AND (RequestQty = @Original_Request" & _
        "Qty) AND (ResidentPrice = @Original_ResidentPrice) AND (ResidentQtyRequested = @Or" & _
        "iginal_ResidentQtyRequested) AND (SKU = @Original_SKU) AND (SalePiecesPerUnit = @O" & _
        "riginal_SalePiecesPerUnit) AND (SubAccount = @Original_SubAccount) AND (SubTotalAm" & _
        "ount = @Original_SubTotalAmount) AND (TaxAmount = @Original_TaxAmount) AND (TaxAmo" & _
        "unt2 = @Original_TaxAmount2) AND (TaxAmount3 = @Original_TaxAmount3) AND (TaxAmoun" & _
        "t4 = @Original_TaxAmount4) AND (TaxAmountPriority = @Original_TaxAmountPriority OR" & _
        " @Original_TaxAmountPriority IS NULL AND TaxAmountPriority IS NULL) AND (TaxAmount" & _
        "Shipped = @Original_TaxAmountShipped OR @Original_TaxAmountShipped IS NULL AND Tax" & _
        "AmountShipped IS NULL) AND (TaxRate = @Original_TaxRate) AND (TaxRate2 = @Original" & _
        "_TaxRate2) AND (TaxRate3 = @Original_TaxRate3) AND (TaxRate4 = @Original_TaxRate4)" & _
        " AND (TotalAmount = @Original_TotalAmount) AND (TransactionID = @Original_Transact" & _
        "ionID) AND (Type = @Original_Type) AND (UnitOrderTotalAmount = @Original_UnitOrder" & _
        "TotalAmount) AND (UnitPrice = @Original_UnitPrice) AND (UnitRcvTotalAmount = @Orig" & _
        "inal_UnitRcvTotalAmount) AND (UnitsOrdered = @Original_UnitsOrdered) AND (UnitsRec" & _
        "eived = @Original_UnitsReceived) AND (VendorPrice = @Original_VendorPrice) AND (Ven" & _
        "dorProductID = @Original_VendorProductID)"
        Me.SqlDeleteCommand28.Parameters.Add(New SqlClient.SqlParameter("@Original_InventoryDetailID", SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "InventoryDetailID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand28.Parameters.Add(New SqlClient.SqlParameter("@Original_AccountNumber", SqlDbType.VarChar, 30, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "AccountNumber", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand28.Parameters.Add(New SqlClient.SqlParameter("@Original_BlanketAward", SqlDbType.VarChar, 30, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BlanketAward", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand28.Parameters.Add(New SqlClient.SqlParameter("@Original_CreditReason", SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CreditReason", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand28.Parameters.Add(New SqlClient.SqlParameter("@Original_CreditReference", SqlDbType.VarChar, 30, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CreditReference", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand28.Parameters.Add(New SqlClient.SqlParameter("@Original_CustomerEntityID", SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CustomerEntityID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand28.Parameters.Add(New SqlClient.SqlParameter("@Original_CustomerSiteID", SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CustomerSiteID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand28.Parameters.Add(New SqlClient.SqlParameter("@Original_DateOrdered", SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateOrdered", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand28.Parameters.Add(New SqlClient.SqlParameter("@Original_DateReceived", SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateReceived", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand28.Parameters.Add(New SqlClient.SqlParameter("@Original_ExpiryDate", SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ExpiryDate", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand28.Parameters.Add(New SqlClient.SqlParameter("@Original_LineMessage", SqlDbType.VarChar, 500, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "LineMessage", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand28.Parameters.Add(New SqlClient.SqlParameter("@Original_ProductID", SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ProductID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand28.Parameters.Add(New SqlClient.SqlParameter("@Original_ProductOrderCode", SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ProductOrderCode", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand28.Parameters.Add(New SqlClient.SqlParameter("@Original_PurchaseGroupCode", SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PurchaseGroupCode", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand28.Parameters.Add(New SqlClient.SqlParameter("@Original_PurchaseGroupName", SqlDbType.VarChar, 20, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PurchaseGroupName", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand28.Parameters.Add(New SqlClient.SqlParameter("@Original_PurchaseName", SqlDbType.VarChar, 500, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PurchaseName", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand28.Parameters.Add(New SqlClient.SqlParameter("@Original_PurchaseNameSpanish", SqlDbType.VarChar, 500, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PurchaseNameSpanish", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand28.Parameters.Add(New SqlClient.SqlParameter("@Original_PurchaseUnit", SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "PurchaseUnit", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand28.Parameters.Add(New SqlClient.SqlParameter("@Original_QtyOrdered", SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "QtyOrdered", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand28.Parameters.Add(New SqlClient.SqlParameter("@Original_QtyReceived", SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "QtyReceived", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand28.Parameters.Add(New SqlClient.SqlParameter("@Original_QtyScanShipped", SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "QtyScanShipped", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand28.Parameters.Add(New SqlClient.SqlParameter("@Original_QtyShipped", SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "QtyShipped", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand28.Parameters.Add(New SqlClient.SqlParameter("@Original_RequestQty", SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "RequestQty", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand28.Parameters.Add(New SqlClient.SqlParameter("@Original_ResidentPrice", SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ResidentPrice", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand28.Parameters.Add(New SqlClient.SqlParameter("@Original_ResidentQtyRequested", SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ResidentQtyRequested", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand28.Parameters.Add(New SqlClient.SqlParameter("@Original_SKU", SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SKU", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand28.Parameters.Add(New SqlClient.SqlParameter("@Original_SalePiecesPerUnit", SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SalePiecesPerUnit", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand28.Parameters.Add(New SqlClient.SqlParameter("@Original_SubAccount", SqlDbType.VarChar, 30, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SubAccount", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand28.Parameters.Add(New SqlClient.SqlParameter("@Original_SubTotalAmount", SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SubTotalAmount", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand28.Parameters.Add(New SqlClient.SqlParameter("@Original_TaxAmount", SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxAmount", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand28.Parameters.Add(New SqlClient.SqlParameter("@Original_TaxAmount2", SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxAmount2", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand28.Parameters.Add(New SqlClient.SqlParameter("@Original_TaxAmount3", SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxAmount3", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand28.Parameters.Add(New SqlClient.SqlParameter("@Original_TaxAmount4", SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxAmount4", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand28.Parameters.Add(New SqlClient.SqlParameter("@Original_TaxAmountPriority", SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxAmountPriority", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand28.Parameters.Add(New SqlClient.SqlParameter("@Original_TaxAmountShipped", SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxAmountShipped", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand28.Parameters.Add(New SqlClient.SqlParameter("@Original_TaxRate", SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxRate", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand28.Parameters.Add(New SqlClient.SqlParameter("@Original_TaxRate2", SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxRate2", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand28.Parameters.Add(New SqlClient.SqlParameter("@Original_TaxRate3", SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxRate3", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand28.Parameters.Add(New SqlClient.SqlParameter("@Original_TaxRate4", SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxRate4", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand28.Parameters.Add(New SqlClient.SqlParameter("@Original_TotalAmount", SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TotalAmount", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand28.Parameters.Add(New SqlClient.SqlParameter("@Original_TransactionID", SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TransactionID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand28.Parameters.Add(New SqlClient.SqlParameter("@Original_Type", SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Type", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand28.Parameters.Add(New SqlClient.SqlParameter("@Original_UnitOrderTotalAmount", SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UnitOrderTotalAmount", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand28.Parameters.Add(New SqlClient.SqlParameter("@Original_UnitPrice", SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UnitPrice", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand28.Parameters.Add(New SqlClient.SqlParameter("@Original_UnitRcvTotalAmount", SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UnitRcvTotalAmount", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand28.Parameters.Add(New SqlClient.SqlParameter("@Original_UnitsOrdered", SqlDbType.Decimal, 5, System.Data.ParameterDirection.Input, False, CType(9, Byte), CType(2, Byte), "UnitsOrdered", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand28.Parameters.Add(New SqlClient.SqlParameter("@Original_UnitsReceived", SqlDbType.Decimal, 5, System.Data.ParameterDirection.Input, False, CType(9, Byte), CType(2, Byte), "UnitsReceived", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand28.Parameters.Add(New SqlClient.SqlParameter("@Original_VendorPrice", SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "VendorPrice", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand28.Parameters.Add(New SqlClient.SqlParameter("@Original_VendorProductID", SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "VendorProductID", System.Data.DataRowVersion.Original, Nothing))
        '
        'daInventoryDetails
        '
        Me.daInventoryDetails.DeleteCommand = Me.SqlDeleteCommand28
        Me.daInventoryDetails.InsertCommand = Me.SqlInsertCommand28
        Me.daInventoryDetails.SelectCommand = Me.SqlSelectCommand28
        Me.daInventoryDetails.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "InventoryDetails", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("InventoryDetailID", "InventoryDetailID"), New System.Data.Common.DataColumnMapping("CustomerSiteID", "CustomerSiteID"), New System.Data.Common.DataColumnMapping("TransactionID", "TransactionID"), New System.Data.Common.DataColumnMapping("CustomerEntityID", "CustomerEntityID"), New System.Data.Common.DataColumnMapping("VendorProductID", "VendorProductID"), New System.Data.Common.DataColumnMapping("ProductID", "ProductID"), New System.Data.Common.DataColumnMapping("Type", "Type"), New System.Data.Common.DataColumnMapping("UnitsReceived", "UnitsReceived"), New System.Data.Common.DataColumnMapping("UnitsOrdered", "UnitsOrdered"), New System.Data.Common.DataColumnMapping("UnitRcvTotalAmount", "UnitRcvTotalAmount"), New System.Data.Common.DataColumnMapping("UnitOrderTotalAmount", "UnitOrderTotalAmount"), New System.Data.Common.DataColumnMapping("QtyReceived", "QtyReceived"), New System.Data.Common.DataColumnMapping("QtyOrdered", "QtyOrdered"), New System.Data.Common.DataColumnMapping("ResidentPrice", "ResidentPrice"), New System.Data.Common.DataColumnMapping("VendorPrice", "VendorPrice"), New System.Data.Common.DataColumnMapping("UnitPrice", "UnitPrice"), New System.Data.Common.DataColumnMapping("SubTotalAmount", "SubTotalAmount"), New System.Data.Common.DataColumnMapping("TaxAmount", "TaxAmount"), New System.Data.Common.DataColumnMapping("TotalAmount", "TotalAmount"), New System.Data.Common.DataColumnMapping("LineMessage", "LineMessage"), New System.Data.Common.DataColumnMapping("ProductOrderCode", "ProductOrderCode"), New System.Data.Common.DataColumnMapping("PurchaseName", "PurchaseName"), New System.Data.Common.DataColumnMapping("SKU", "SKU"), New System.Data.Common.DataColumnMapping("PurchaseUnit", "PurchaseUnit"), New System.Data.Common.DataColumnMapping("SalePiecesPerUnit", "SalePiecesPerUnit"), New System.Data.Common.DataColumnMapping("TaxRate", "TaxRate"), New System.Data.Common.DataColumnMapping("DateOrdered", "DateOrdered"), New System.Data.Common.DataColumnMapping("DateReceived", "DateReceived"), New System.Data.Common.DataColumnMapping("PurchaseGroupName", "PurchaseGroupName"), New System.Data.Common.DataColumnMapping("PurchaseGroupCode", "PurchaseGroupCode"), New System.Data.Common.DataColumnMapping("PurchaseNameSpanish", "PurchaseNameSpanish"), New System.Data.Common.DataColumnMapping("ResidentQtyRequested", "ResidentQtyRequested"), New System.Data.Common.DataColumnMapping("RequestQty", "RequestQty"), New System.Data.Common.DataColumnMapping("QtyShipped", "QtyShipped"), New System.Data.Common.DataColumnMapping("QtyScanShipped", "QtyScanShipped"), New System.Data.Common.DataColumnMapping("CreditReference", "CreditReference"), New System.Data.Common.DataColumnMapping("AccountNumber", "AccountNumber"), New System.Data.Common.DataColumnMapping("SubAccount", "SubAccount"), New System.Data.Common.DataColumnMapping("BlanketAward", "BlanketAward"), New System.Data.Common.DataColumnMapping("ExpiryDate", "ExpiryDate"), New System.Data.Common.DataColumnMapping("TaxRate2", "TaxRate2"), New System.Data.Common.DataColumnMapping("TaxRate3", "TaxRate3"), New System.Data.Common.DataColumnMapping("TaxRate4", "TaxRate4"), New System.Data.Common.DataColumnMapping("TaxAmount2", "TaxAmount2"), New System.Data.Common.DataColumnMapping("TaxAmount3", "TaxAmount3"), New System.Data.Common.DataColumnMapping("TaxAmount4", "TaxAmount4"), New System.Data.Common.DataColumnMapping("TaxAmountShipped", "TaxAmountShipped"), New System.Data.Common.DataColumnMapping("TaxAmountPriority", "TaxAmountPriority"), New System.Data.Common.DataColumnMapping("CreditReason", "CreditReason")})})
        Me.daInventoryDetails.UpdateCommand = Me.SqlUpdateCommand28
        '
        'SqlSelectCommand6
        '
        Me.SqlSelectCommand6.CommandText = "SELECT CashDrawerID, Name, LedgerReference, KioskFolder, KioskLastTransaction, Is" & _
        "Kiosk, BankingFee, BankingFeeFundID, PettyCashDrawer, BankAccountID, KioskCode, I" & _
        "sActive, LastUncountedReceiptPrint, AllowedUserID, BookingKioskStatus, MinAmtForB" & _
        "ankingFee, SecondBankingFee, SecondBankingFeeFundID, BondFee, BondFeeFundID, Bond" & _
        "FeeEnabled FROM CashDrawers"
    End Sub

#End Region

End Class
