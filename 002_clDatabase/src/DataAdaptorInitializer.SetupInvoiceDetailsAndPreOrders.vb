Option Strict Off
Option Explicit On

Imports System.data.SqlClient
Imports System.Data.Common

Partial Public Class DataAdaptorInitializer
    Inherits System.ComponentModel.Component

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart19()
        Me.SqlInsertCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@QtyOrdered", System.Data.SqlDbType.Int, 4, "QtyOrdered"))
        Me.SqlInsertCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@QtyCredited", System.Data.SqlDbType.Int, 4, "QtyCredited"))
        Me.SqlInsertCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@InvoiceID", System.Data.SqlDbType.Int, 4, "InvoiceID"))
        Me.SqlInsertCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ResidentPrice", System.Data.SqlDbType.Int, 4, "ResidentPrice"))
        Me.SqlInsertCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@VendorPrice", System.Data.SqlDbType.Int, 4, "VendorPrice"))
        Me.SqlInsertCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TaxRate", System.Data.SqlDbType.Int, 4, "TaxRate"))
        Me.SqlInsertCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SubTotalAmount", System.Data.SqlDbType.Int, 4, "SubTotalAmount"))
        Me.SqlInsertCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TaxAmount", System.Data.SqlDbType.Int, 4, "TaxAmount"))
        Me.SqlInsertCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TotalAmount", System.Data.SqlDbType.Int, 4, "TotalAmount"))
        Me.SqlInsertCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@LineMessage", System.Data.SqlDbType.VarChar, 500, "LineMessage"))
        Me.SqlInsertCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ProductOrderCode", System.Data.SqlDbType.VarChar, 10, "ProductOrderCode"))
        Me.SqlInsertCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BalanceAfter", System.Data.SqlDbType.Int, 4, "BalanceAfter"))
        Me.SqlInsertCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@QtyPendingCredit", System.Data.SqlDbType.Int, 4, "QtyPendingCredit"))
        Me.SqlInsertCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CreditInvoiceID", System.Data.SqlDbType.Int, 4, "CreditInvoiceID"))
        Me.SqlInsertCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ProductGroupID", System.Data.SqlDbType.Int, 4, "ProductGroupID"))
        Me.SqlInsertCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DateFinalized", System.Data.SqlDbType.DateTime, 8, "DateFinalized"))
        Me.SqlInsertCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CreditLineMessage", System.Data.SqlDbType.VarChar, 500, "CreditLineMessage"))
        Me.SqlInsertCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SaleLocation1", System.Data.SqlDbType.VarChar, 10, "SaleLocation1"))
        Me.SqlInsertCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@HHReceiptNumber", System.Data.SqlDbType.BigInt, 8, "HHReceiptNumber"))
        Me.SqlInsertCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@UserID", System.Data.SqlDbType.Int, 4, "UserID"))
        Me.SqlInsertCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CustomerSIteID", System.Data.SqlDbType.Int, 4, "CustomerSIteID"))
        Me.SqlInsertCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CommissionExemptAmount", System.Data.SqlDbType.Int, 4, "CommissionExemptAmount"))
        Me.SqlInsertCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TaxRate2", System.Data.SqlDbType.Int, 4, "TaxRate2"))
        Me.SqlInsertCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TaxRate3", System.Data.SqlDbType.Int, 4, "TaxRate3"))
        Me.SqlInsertCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TaxRate4", System.Data.SqlDbType.Int, 4, "TaxRate4"))
        Me.SqlInsertCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TaxAmount2", System.Data.SqlDbType.Int, 4, "TaxAmount2"))
        Me.SqlInsertCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TaxAmount3", System.Data.SqlDbType.Int, 4, "TaxAmount3"))
        Me.SqlInsertCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TaxAmount4", System.Data.SqlDbType.Int, 4, "TaxAmount4"))
        Me.SqlInsertCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RemoteEntityID", System.Data.SqlDbType.Int, 4, "RemoteEntityID"))
        Me.SqlInsertCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CreditReason", System.Data.SqlDbType.Int, 4, "CreditReason"))
        Me.SqlInsertCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsWebOrder", System.Data.SqlDbType.Bit, 1, "IsWebOrder"))
        '
        'SqlUpdateCommand24
        '
        Me.SqlUpdateCommand24.CommandText = "UPDATE InvoiceDetails SET SaleEntityID = @SaleEntityID, OrderEntityID = @OrderEnt" & _
        "ityID, ProductID = @ProductID, QtyShipped = @QtyShipped, QtyOrdered = @QtyOrdere" & _
        "d, QtyCredited = @QtyCredited, InvoiceID = @InvoiceID, ResidentPrice = @Resident" & _
        "Price, VendorPrice = @VendorPrice, TaxRate = @TaxRate, SubTotalAmount = @SubTota" & _
        "lAmount, TaxAmount = @TaxAmount, TotalAmount = @TotalAmount, LineMessage = @Line" & _
        "Message, ProductOrderCode = @ProductOrderCode, BalanceAfter = @BalanceAfter, Qty" & _
        "PendingCredit = @QtyPendingCredit, CreditInvoiceID = @CreditInvoiceID, ProductGr" & _
        "oupID = @ProductGroupID, DateFinalized = @DateFinalized, CreditLineMessage = @Cr" & _
        "editLineMessage, SaleLocation1 = @SaleLocation1, HHReceiptNumber = @HHReceiptNum" & _
        "ber, UserID = @UserID, CustomerSIteID = @CustomerSIteID, CommissionExemptAmount " & _
        "= @CommissionExemptAmount, TaxRate2 = @TaxRate2, TaxRate3 = @TaxRate3, TaxRate4 " & _
        "= @TaxRate4, TaxAmount2 = @TaxAmount2, TaxAmount3 = @TaxAmount3, TaxAmount4 = @T" & _
        "axAmount4, RemoteEntityID = @RemoteEntityID, CreditReason = @CreditReason, IsWebO" & _
        "rder = @IsWebOrder WHERE (InvoiceDetailID = @Original_InvoiceDetailID) AND (Balan" & _
        "ceAfter = @Original_BalanceAfter) AND (CommissionExemptAmount = @Original_Commis" & _
        "sionExemptAmount) AND (CreditInvoiceID = @Original_CreditInvoiceID) AND (CreditLi" & _
        "neMessage = @Original_CreditLineMessage) AND (CreditReason = @Original_CreditRea" & _
        "son) AND (CustomerSIteID = @Original_CustomerSIteID) AND (DateFinalized = @Origi" & _
        "nal_DateFinalized) AND (HHReceiptNumber = @Original_HHReceiptNumber) AND (Invoic" & _
        "eID = @Original_InvoiceID) AND (IsWebOrder = @Original_IsWebOrder) AND (LineMessa" & _
        "ge = @Original_LineMessage) AND (OrderEntityID = @Original_OrderEntityID) AND (Pr" & _
        "oductGroupID = @Original_ProductGroupID) AND (ProductID = @Original_ProductID) AN" & _
        "D (ProductOrderCode = @Original_ProductOrderCode) AND (QtyCredited = @Original_Qt" & _
        "yCredited) AND (QtyOrdered = @Original_QtyOrdered) AND (QtyPendingCredit = @Origi" & _
        "nal_QtyPendingCredit) AND (QtyShipped = @Original_QtyShipped) AND (RemoteEntityID" & _
        " = @Original_RemoteEntityID) AND (ResidentPrice = @Original_ResidentPrice) AND (S" & _
        "aleEntityID = @Original_SaleEntityID) AND (SaleLocation1 = @Original_SaleLocatio" & _
        "n1) AND (SubTotalAmount = @Original_SubTotalAmount) AND (TaxAmount = @Original_T" & _
        "axAmount) AND (TaxAmount2 = @Original_TaxAmount2) AND (TaxAmount3 = @Original_Ta" & _
        "xAmount3) AND (TaxAmount4 = @Original_TaxAmount4) AND (TaxRate = @Original_TaxRa" & _
        "te) AND (TaxRate2 = @Original_TaxRate2) AND (TaxRate3 = @Original_TaxRate3) AND " & _
        "(TaxRate4 = @Original_TaxRate4) AND (TotalAmount = @Original_TotalAmount) AND (Us" & _
        "erID = @Original_UserID) AND (VendorPrice = @Original_VendorPrice); SELECT Invoi" & _
        "ceDetailID, SaleEntityID, OrderEntityID, ProductID, QtyShipped, QtyOrdered, QtyC" & _
        "redited, InvoiceID, ResidentPrice, VendorPrice, TaxRate, SubTotalAmount, TaxAmou" & _
        "nt, TotalAmount, LineMessage, ProductOrderCode, BalanceAfter, QtyPendingCredit, " & _
        "CreditInvoiceID, ProductGroupID, DateFinalized, CreditLineMessage, SaleLocation1" & _
        ", HHReceiptNumber, UserID, CustomerSIteID, CommissionExemptAmount, TaxRate2, Tax" & _
        "Rate3, TaxRate4, TaxAmount2, TaxAmount3, TaxAmount4, RemoteEntityID, CreditReason" & _
        ", IsWebOrder FROM InvoiceDetails WHERE (InvoiceDetailID = @InvoiceDetailID)"
        Me.SqlUpdateCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SaleEntityID", System.Data.SqlDbType.Int, 4, "SaleEntityID"))
        Me.SqlUpdateCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@OrderEntityID", System.Data.SqlDbType.Int, 4, "OrderEntityID"))
        Me.SqlUpdateCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ProductID", System.Data.SqlDbType.Int, 4, "ProductID"))
        Me.SqlUpdateCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@QtyShipped", System.Data.SqlDbType.Int, 4, "QtyShipped"))
        Me.SqlUpdateCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@QtyOrdered", System.Data.SqlDbType.Int, 4, "QtyOrdered"))
        Me.SqlUpdateCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@QtyCredited", System.Data.SqlDbType.Int, 4, "QtyCredited"))
        Me.SqlUpdateCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@InvoiceID", System.Data.SqlDbType.Int, 4, "InvoiceID"))
        Me.SqlUpdateCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ResidentPrice", System.Data.SqlDbType.Int, 4, "ResidentPrice"))
        Me.SqlUpdateCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@VendorPrice", System.Data.SqlDbType.Int, 4, "VendorPrice"))
        Me.SqlUpdateCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TaxRate", System.Data.SqlDbType.Int, 4, "TaxRate"))
        Me.SqlUpdateCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SubTotalAmount", System.Data.SqlDbType.Int, 4, "SubTotalAmount"))
        Me.SqlUpdateCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TaxAmount", System.Data.SqlDbType.Int, 4, "TaxAmount"))
        Me.SqlUpdateCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TotalAmount", System.Data.SqlDbType.Int, 4, "TotalAmount"))
        Me.SqlUpdateCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@LineMessage", System.Data.SqlDbType.VarChar, 500, "LineMessage"))
        Me.SqlUpdateCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ProductOrderCode", System.Data.SqlDbType.VarChar, 10, "ProductOrderCode"))
        Me.SqlUpdateCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@BalanceAfter", System.Data.SqlDbType.Int, 4, "BalanceAfter"))
        Me.SqlUpdateCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@QtyPendingCredit", System.Data.SqlDbType.Int, 4, "QtyPendingCredit"))
        Me.SqlUpdateCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CreditInvoiceID", System.Data.SqlDbType.Int, 4, "CreditInvoiceID"))
        Me.SqlUpdateCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ProductGroupID", System.Data.SqlDbType.Int, 4, "ProductGroupID"))
        Me.SqlUpdateCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DateFinalized", System.Data.SqlDbType.DateTime, 8, "DateFinalized"))
        Me.SqlUpdateCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CreditLineMessage", System.Data.SqlDbType.VarChar, 500, "CreditLineMessage"))
        Me.SqlUpdateCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SaleLocation1", System.Data.SqlDbType.VarChar, 10, "SaleLocation1"))
        Me.SqlUpdateCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@HHReceiptNumber", System.Data.SqlDbType.BigInt, 8, "HHReceiptNumber"))
        Me.SqlUpdateCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@UserID", System.Data.SqlDbType.Int, 4, "UserID"))
        Me.SqlUpdateCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CustomerSIteID", System.Data.SqlDbType.Int, 4, "CustomerSIteID"))
        Me.SqlUpdateCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CommissionExemptAmount", System.Data.SqlDbType.Int, 4, "CommissionExemptAmount"))
        Me.SqlUpdateCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TaxRate2", System.Data.SqlDbType.Int, 4, "TaxRate2"))
        Me.SqlUpdateCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TaxRate3", System.Data.SqlDbType.Int, 4, "TaxRate3"))
        Me.SqlUpdateCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TaxRate4", System.Data.SqlDbType.Int, 4, "TaxRate4"))
        Me.SqlUpdateCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TaxAmount2", System.Data.SqlDbType.Int, 4, "TaxAmount2"))
        Me.SqlUpdateCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TaxAmount3", System.Data.SqlDbType.Int, 4, "TaxAmount3"))
        Me.SqlUpdateCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@TaxAmount4", System.Data.SqlDbType.Int, 4, "TaxAmount4"))
        Me.SqlUpdateCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RemoteEntityID", System.Data.SqlDbType.Int, 4, "RemoteEntityID"))
        Me.SqlUpdateCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CreditReason", System.Data.SqlDbType.Int, 4, "CreditReason"))
        Me.SqlUpdateCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsWebOrder", System.Data.SqlDbType.Bit, 1, "IsWebOrder"))
        Me.SqlUpdateCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_InvoiceDetailID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "InvoiceDetailID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BalanceAfter", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BalanceAfter", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CommissionExemptAmount", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CommissionExemptAmount", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CreditInvoiceID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CreditInvoiceID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CreditLineMessage", System.Data.SqlDbType.VarChar, 500, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CreditLineMessage", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CreditReason", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CreditReason", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CustomerSIteID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CustomerSIteID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DateFinalized", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateFinalized", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_HHReceiptNumber", System.Data.SqlDbType.BigInt, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "HHReceiptNumber", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_InvoiceID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "InvoiceID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsWebOrder", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsWebOrder", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_LineMessage", System.Data.SqlDbType.VarChar, 500, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "LineMessage", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_OrderEntityID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "OrderEntityID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ProductGroupID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ProductGroupID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ProductID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ProductID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ProductOrderCode", System.Data.SqlDbType.VarChar, 10, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ProductOrderCode", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_QtyCredited", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "QtyCredited", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_QtyOrdered", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "QtyOrdered", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_QtyPendingCredit", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "QtyPendingCredit", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_QtyShipped", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "QtyShipped", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_RemoteEntityID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "RemoteEntityID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ResidentPrice", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ResidentPrice", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_SaleEntityID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SaleEntityID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_SaleLocation1", System.Data.SqlDbType.VarChar, 10, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SaleLocation1", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_SubTotalAmount", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SubTotalAmount", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TaxAmount", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxAmount", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TaxAmount2", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxAmount2", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TaxAmount3", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxAmount3", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TaxAmount4", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxAmount4", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TaxRate", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxRate", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TaxRate2", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxRate2", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TaxRate3", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxRate3", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TaxRate4", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxRate4", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TotalAmount", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TotalAmount", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_UserID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UserID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_VendorPrice", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "VendorPrice", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@InvoiceDetailID", System.Data.SqlDbType.Int, 4, "InvoiceDetailID"))
        '
        'SqlDeleteCommand24
        '
        Me.SqlDeleteCommand24.CommandText = "DELETE FROM InvoiceDetails WHERE (InvoiceDetailID = @Original_InvoiceDetailID) A" & _
        "ND (BalanceAfter = @Original_BalanceAfter) AND (CommissionExemptAmount = @Origin" & _
        "al_CommissionExemptAmount) AND (CreditInvoiceID = @Original_CreditInvoiceID) AND" & _
        " (CreditLineMessage = @Original_CreditLineMessage) AND (CreditReason = @Original" & _
        "_CreditReason) AND (CustomerSIteID = @Original_CustomerSIteID) AND (DateFinalize" & _
        "d = @Original_DateFinalized) AND (HHReceiptNumber = @Original_HHReceiptNumber) AN" & _
        "D (InvoiceID = @Original_InvoiceID) AND (IsWebOrder = @Original_IsWebOrder) AND (" & _
        "LineMessage = @Original_LineMessage) AND (OrderEntityID = @Original_OrderEntityID" & _
        ") AND (ProductGroupID = @Original_ProductGroupID) AND (ProductID = @Original_Prod" & _
        "uctID) AND (ProductOrderCode = @Original_ProductOrderCode) AND (QtyCredited = @Or" & _
        "iginal_QtyCredited) AND (QtyOrdered = @Original_QtyOrdered) AND (QtyPendingCredit" & _
        " = @Original_QtyPendingCredit) AND (QtyShipped = @Original_QtyShipped) AND (Remot" & _
        "eEntityID = @Original_RemoteEntityID) AND (ResidentPrice = @Original_ResidentPric" & _
        "e) AND (SaleEntityID = @Original_SaleEntityID) AND (SaleLocation1 = @Original_Sal" & _
        "eLocation1) AND (SubTotalAmount = @Original_SubTotalAmount) AND (TaxAmount = @Ori" & _
        "ginal_TaxAmount) AND (TaxAmount2 = @Original_TaxAmount2) AND (TaxAmount3 = @Origi" & _
        "nal_TaxAmount3) AND (TaxAmount4 = @Original_TaxAmount4) AND (TaxRate = @Original_" & _
        "TaxRate) AND (TaxRate2 = @Original_TaxRate2) AND (TaxRate3 = @Original_TaxRate3) " & _
        "AND (TaxRate4 = @Original_TaxRate4) AND (TotalAmount = @Original_TotalAmount) AND" & _
        " (UserID = @Original_UserID) AND (VendorPrice = @Original_VendorPrice)"
        Me.SqlDeleteCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_InvoiceDetailID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "InvoiceDetailID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_BalanceAfter", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "BalanceAfter", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CommissionExemptAmount", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CommissionExemptAmount", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CreditInvoiceID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CreditInvoiceID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CreditLineMessage", System.Data.SqlDbType.VarChar, 500, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CreditLineMessage", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CreditReason", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CreditReason", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CustomerSIteID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CustomerSIteID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DateFinalized", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateFinalized", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_HHReceiptNumber", System.Data.SqlDbType.BigInt, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "HHReceiptNumber", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_InvoiceID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "InvoiceID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsWebOrder", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsWebOrder", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_LineMessage", System.Data.SqlDbType.VarChar, 500, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "LineMessage", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_OrderEntityID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "OrderEntityID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ProductGroupID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ProductGroupID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ProductID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ProductID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ProductOrderCode", System.Data.SqlDbType.VarChar, 10, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ProductOrderCode", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_QtyCredited", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "QtyCredited", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_QtyOrdered", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "QtyOrdered", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_QtyPendingCredit", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "QtyPendingCredit", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_QtyShipped", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "QtyShipped", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_RemoteEntityID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "RemoteEntityID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ResidentPrice", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ResidentPrice", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_SaleEntityID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SaleEntityID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_SaleLocation1", System.Data.SqlDbType.VarChar, 10, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SaleLocation1", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_SubTotalAmount", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SubTotalAmount", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TaxAmount", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxAmount", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TaxAmount2", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxAmount2", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TaxAmount3", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxAmount3", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TaxAmount4", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxAmount4", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TaxRate", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxRate", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TaxRate2", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxRate2", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TaxRate3", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxRate3", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TaxRate4", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TaxRate4", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_TotalAmount", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "TotalAmount", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_UserID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UserID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand24.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_VendorPrice", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "VendorPrice", System.Data.DataRowVersion.Original, Nothing))
        '
        'daInvoiceDetails
        '
        Me.daInvoiceDetails.DeleteCommand = Me.SqlDeleteCommand24
        Me.daInvoiceDetails.InsertCommand = Me.SqlInsertCommand24
        Me.daInvoiceDetails.SelectCommand = Me.SqlSelectCommand24
        Me.daInvoiceDetails.TableMappings.AddRange(New System.Data.Common.DataTableMapping() {New System.Data.Common.DataTableMapping("Table", "InvoiceDetails", New System.Data.Common.DataColumnMapping() {New System.Data.Common.DataColumnMapping("InvoiceDetailID", "InvoiceDetailID"), New System.Data.Common.DataColumnMapping("SaleEntityID", "SaleEntityID"), New System.Data.Common.DataColumnMapping("OrderEntityID", "OrderEntityID"), New System.Data.Common.DataColumnMapping("ProductID", "ProductID"), New System.Data.Common.DataColumnMapping("QtyShipped", "QtyShipped"), New System.Data.Common.DataColumnMapping("QtyOrdered", "QtyOrdered"), New System.Data.Common.DataColumnMapping("QtyCredited", "QtyCredited"), New System.Data.Common.DataColumnMapping("InvoiceID", "InvoiceID"), New System.Data.Common.DataColumnMapping("ResidentPrice", "ResidentPrice"), New System.Data.Common.DataColumnMapping("VendorPrice", "VendorPrice"), New System.Data.Common.DataColumnMapping("TaxRate", "TaxRate"), New System.Data.Common.DataColumnMapping("SubTotalAmount", "SubTotalAmount"), New System.Data.Common.DataColumnMapping("TaxAmount", "TaxAmount"), New System.Data.Common.DataColumnMapping("TotalAmount", "TotalAmount"), New System.Data.Common.DataColumnMapping("LineMessage", "LineMessage"), New System.Data.Common.DataColumnMapping("ProductOrderCode", "ProductOrderCode"), New System.Data.Common.DataColumnMapping("BalanceAfter", "BalanceAfter"), New System.Data.Common.DataColumnMapping("QtyPendingCredit", "QtyPendingCredit"), New System.Data.Common.DataColumnMapping("CreditInvoiceID", "CreditInvoiceID"), New System.Data.Common.DataColumnMapping("ProductGroupID", "ProductGroupID"), New System.Data.Common.DataColumnMapping("DateFinalized", "DateFinalized"), New System.Data.Common.DataColumnMapping("CreditLineMessage", "CreditLineMessage"), New System.Data.Common.DataColumnMapping("SaleLocation1", "SaleLocation1"), New System.Data.Common.DataColumnMapping("HHReceiptNumber", "HHReceiptNumber"), New System.Data.Common.DataColumnMapping("UserID", "UserID"), New System.Data.Common.DataColumnMapping("CustomerSIteID", "CustomerSIteID"), New System.Data.Common.DataColumnMapping("CommissionExemptAmount", "CommissionExemptAmount"), New System.Data.Common.DataColumnMapping("TaxRate2", "TaxRate2"), New System.Data.Common.DataColumnMapping("TaxRate3", "TaxRate3"), New System.Data.Common.DataColumnMapping("TaxRate4", "TaxRate4"), New System.Data.Common.DataColumnMapping("TaxAmount2", "TaxAmount2"), New System.Data.Common.DataColumnMapping("TaxAmount3", "TaxAmount3"), New System.Data.Common.DataColumnMapping("TaxAmount4", "TaxAmount4"), New System.Data.Common.DataColumnMapping("RemoteEntityID", "RemoteEntityID"), New System.Data.Common.DataColumnMapping("CreditReason", "CreditReason"), New System.Data.Common.DataColumnMapping("IsWebOrder", "IsWebOrder")})})
        Me.daInvoiceDetails.UpdateCommand = Me.SqlUpdateCommand24
        '
        'SqlSelectCommand11
        '
        Me.SqlSelectCommand11.CommandText = "SELECT LineID, SaleEntityID, OrderEntityID, ProductID, Quantity, IsPosted, Invoic" & _
        "eID, CreditInvoiceID, QtyOrdered, LineMessage, HandheldLineID, CustomerSiteID, D" & _
        "ateCreated, DateUpdated, UserUpdated, IsWebOrder, RemoteEntityID FROM Preorders"
        '
        'SqlInsertCommand11
        '
        Me.SqlInsertCommand11.CommandText = "INSERT INTO Preorders(SaleEntityID, OrderEntityID, ProductID, Quantity, IsPosted," & _
        " InvoiceID, CreditInvoiceID, QtyOrdered, LineMessage, HandheldLineID, CustomerSi" & _
        "teID, DateCreated, DateUpdated, UserUpdated, IsWebOrder, RemoteEntityID) VALUES (" & _
        "@SaleEntityID, @OrderEntityID, @ProductID, @Quantity, @IsPosted, @InvoiceID, @Cr" & _
        "editInvoiceID, @QtyOrdered, @LineMessage, @HandheldLineID, @CustomerSiteID, @Dat" & _
        "eCreated, @DateUpdated, @UserUpdated, @IsWebOrder, @RemoteEntityID); SELECT Line" & _
        "ID, SaleEntityID, OrderEntityID, ProductID, Quantity, IsPosted, InvoiceID, Credit" & _
        "InvoiceID, QtyOrdered, LineMessage, HandheldLineID, CustomerSiteID, DateCreated," & _
        " DateUpdated, UserUpdated, IsWebOrder, RemoteEntityID FROM Preorders WHERE (LineI" & _
        "D = @@IDENTITY)"
        Me.SqlInsertCommand11.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SaleEntityID", System.Data.SqlDbType.Int, 4, "SaleEntityID"))
        Me.SqlInsertCommand11.Parameters.Add(New System.Data.SqlClient.SqlParameter("@OrderEntityID", System.Data.SqlDbType.Int, 4, "OrderEntityID"))
        Me.SqlInsertCommand11.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ProductID", System.Data.SqlDbType.Int, 4, "ProductID"))
        Me.SqlInsertCommand11.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Quantity", System.Data.SqlDbType.Int, 4, "Quantity"))
        Me.SqlInsertCommand11.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsPosted", System.Data.SqlDbType.Bit, 1, "IsPosted"))
        Me.SqlInsertCommand11.Parameters.Add(New System.Data.SqlClient.SqlParameter("@InvoiceID", System.Data.SqlDbType.Int, 4, "InvoiceID"))
        Me.SqlInsertCommand11.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CreditInvoiceID", System.Data.SqlDbType.Int, 4, "CreditInvoiceID"))
        Me.SqlInsertCommand11.Parameters.Add(New System.Data.SqlClient.SqlParameter("@QtyOrdered", System.Data.SqlDbType.Int, 4, "QtyOrdered"))
        Me.SqlInsertCommand11.Parameters.Add(New System.Data.SqlClient.SqlParameter("@LineMessage", System.Data.SqlDbType.VarChar, 500, "LineMessage"))
        Me.SqlInsertCommand11.Parameters.Add(New System.Data.SqlClient.SqlParameter("@HandheldLineID", System.Data.SqlDbType.Int, 4, "HandheldLineID"))
        Me.SqlInsertCommand11.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CustomerSiteID", System.Data.SqlDbType.Int, 4, "CustomerSiteID"))
        Me.SqlInsertCommand11.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DateCreated", System.Data.SqlDbType.DateTime, 8, "DateCreated"))
        Me.SqlInsertCommand11.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DateUpdated", System.Data.SqlDbType.DateTime, 8, "DateUpdated"))
        Me.SqlInsertCommand11.Parameters.Add(New System.Data.SqlClient.SqlParameter("@UserUpdated", System.Data.SqlDbType.Int, 4, "UserUpdated"))
        Me.SqlInsertCommand11.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsWebOrder", System.Data.SqlDbType.Bit, 1, "IsWebOrder"))
        Me.SqlInsertCommand11.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RemoteEntityID", System.Data.SqlDbType.Int, 4, "RemoteEntityID"))
        '
        'SqlUpdateCommand11
        '
        Me.SqlUpdateCommand11.CommandText = "UPDATE Preorders SET SaleEntityID = @SaleEntityID, OrderEntityID = @OrderEntityID" & _
        ", ProductID = @ProductID, Quantity = @Quantity, IsPosted = @IsPosted, InvoiceID " & _
        "= @InvoiceID, CreditInvoiceID = @CreditInvoiceID, QtyOrdered = @QtyOrdered, Line" & _
        "Message = @LineMessage, HandheldLineID = @HandheldLineID, CustomerSiteID = @Custo" & _
        "merSiteID, DateCreated = @DateCreated, DateUpdated = @DateUpdated, UserUpdated =" & _
        " @UserUpdated, IsWebOrder = @IsWebOrder, RemoteEntityID = @RemoteEntityID WHERE (" & _
        "LineID = @Original_LineID) AND (CreditInvoiceID = @Original_CreditInvoiceID) AND " & _
        "(CustomerSiteID = @Original_CustomerSiteID) AND (DateCreated = @Original_DateCre" & _
        "ated) AND (DateUpdated = @Original_DateUpdated) AND (HandheldLineID = @Original_" & _
        "HandheldLineID) AND (InvoiceID = @Original_InvoiceID) AND (IsPosted = @Original_" & _
        "IsPosted) AND (IsWebOrder = @Original_IsWebOrder) AND (LineMessage = @Original_Li" & _
        "neMessage) AND (OrderEntityID = @Original_OrderEntityID) AND (ProductID = @Origin" & _
        "al_ProductID) AND (QtyOrdered = @Original_QtyOrdered) AND (Quantity = @Original_Q" & _
        "uantity) AND (RemoteEntityID = @Original_RemoteEntityID) AND (SaleEntityID = @Ori" & _
        "ginal_SaleEntityID) AND (UserUpdated = @Original_UserUpdated); SELECT LineID, Sal" & _
        "eEntityID, OrderEntityID, ProductID, Quantity, IsPosted, InvoiceID, CreditInvoice" & _
        "ID, QtyOrdered, LineMessage, HandheldLineID, CustomerSiteID, DateCreated, DateUpd" & _
        "ated, UserUpdated, IsWebOrder, RemoteEntityID FROM Preorders WHERE (LineID = @Lin" & _
        "eID)"
        Me.SqlUpdateCommand11.Parameters.Add(New System.Data.SqlClient.SqlParameter("@SaleEntityID", System.Data.SqlDbType.Int, 4, "SaleEntityID"))
        Me.SqlUpdateCommand11.Parameters.Add(New System.Data.SqlClient.SqlParameter("@OrderEntityID", System.Data.SqlDbType.Int, 4, "OrderEntityID"))
        Me.SqlUpdateCommand11.Parameters.Add(New System.Data.SqlClient.SqlParameter("@ProductID", System.Data.SqlDbType.Int, 4, "ProductID"))
        Me.SqlUpdateCommand11.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Quantity", System.Data.SqlDbType.Int, 4, "Quantity"))
        Me.SqlUpdateCommand11.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsPosted", System.Data.SqlDbType.Bit, 1, "IsPosted"))
        Me.SqlUpdateCommand11.Parameters.Add(New System.Data.SqlClient.SqlParameter("@InvoiceID", System.Data.SqlDbType.Int, 4, "InvoiceID"))
        Me.SqlUpdateCommand11.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CreditInvoiceID", System.Data.SqlDbType.Int, 4, "CreditInvoiceID"))
        Me.SqlUpdateCommand11.Parameters.Add(New System.Data.SqlClient.SqlParameter("@QtyOrdered", System.Data.SqlDbType.Int, 4, "QtyOrdered"))
        Me.SqlUpdateCommand11.Parameters.Add(New System.Data.SqlClient.SqlParameter("@LineMessage", System.Data.SqlDbType.VarChar, 500, "LineMessage"))
        Me.SqlUpdateCommand11.Parameters.Add(New System.Data.SqlClient.SqlParameter("@HandheldLineID", System.Data.SqlDbType.Int, 4, "HandheldLineID"))
        Me.SqlUpdateCommand11.Parameters.Add(New System.Data.SqlClient.SqlParameter("@CustomerSiteID", System.Data.SqlDbType.Int, 4, "CustomerSiteID"))
        Me.SqlUpdateCommand11.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DateCreated", System.Data.SqlDbType.DateTime, 8, "DateCreated"))
        Me.SqlUpdateCommand11.Parameters.Add(New System.Data.SqlClient.SqlParameter("@DateUpdated", System.Data.SqlDbType.DateTime, 8, "DateUpdated"))
        Me.SqlUpdateCommand11.Parameters.Add(New System.Data.SqlClient.SqlParameter("@UserUpdated", System.Data.SqlDbType.Int, 4, "UserUpdated"))
        Me.SqlUpdateCommand11.Parameters.Add(New System.Data.SqlClient.SqlParameter("@IsWebOrder", System.Data.SqlDbType.Bit, 1, "IsWebOrder"))
        Me.SqlUpdateCommand11.Parameters.Add(New System.Data.SqlClient.SqlParameter("@RemoteEntityID", System.Data.SqlDbType.Int, 4, "RemoteEntityID"))
        Me.SqlUpdateCommand11.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_LineID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "LineID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand11.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CreditInvoiceID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CreditInvoiceID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand11.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CustomerSiteID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CustomerSiteID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand11.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DateCreated", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateCreated", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand11.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DateUpdated", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateUpdated", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand11.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_HandheldLineID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "HandheldLineID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand11.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_InvoiceID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "InvoiceID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand11.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsPosted", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsPosted", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand11.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsWebOrder", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsWebOrder", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand11.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_LineMessage", System.Data.SqlDbType.VarChar, 500, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "LineMessage", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand11.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_OrderEntityID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "OrderEntityID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand11.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ProductID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ProductID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand11.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_QtyOrdered", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "QtyOrdered", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand11.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Quantity", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Quantity", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand11.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_RemoteEntityID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "RemoteEntityID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand11.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_SaleEntityID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SaleEntityID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand11.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_UserUpdated", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UserUpdated", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlUpdateCommand11.Parameters.Add(New System.Data.SqlClient.SqlParameter("@LineID", System.Data.SqlDbType.Int, 4, "LineID"))
        '
        'SqlDeleteCommand11
        '
        Me.SqlDeleteCommand11.CommandText = "DELETE FROM Preorders WHERE (LineID = @Original_LineID) AND (CreditInvoiceID = @O" & _
        "riginal_CreditInvoiceID) AND (CustomerSiteID = @Original_CustomerSiteID) AND (Da" & _
        "teCreated = @Original_DateCreated) AND (DateUpdated = @Original_DateUpdated) AND" & _
        " (HandheldLineID = @Original_HandheldLineID) AND (InvoiceID = @Original_InvoiceID" & _
        ") AND (IsPosted = @Original_IsPosted) AND (IsWebOrder = @Original_IsWebOrder) AND" & _
        " (LineMessage = @Original_LineMessage) AND (OrderEntityID = @Original_OrderEntity" & _
        "ID) AND (ProductID = @Original_ProductID) AND (QtyOrdered = @Original_QtyOrdered)" & _
        " AND (Quantity = @Original_Quantity) AND (RemoteEntityID = @Original_RemoteEntity" & _
        "ID) AND (SaleEntityID = @Original_SaleEntityID) AND (UserUpdated = @Original_User" & _
        "Updated)"
        Me.SqlDeleteCommand11.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_LineID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "LineID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand11.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CreditInvoiceID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CreditInvoiceID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand11.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_CustomerSiteID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "CustomerSiteID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand11.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DateCreated", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateCreated", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand11.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_DateUpdated", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "DateUpdated", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand11.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_HandheldLineID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "HandheldLineID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand11.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_InvoiceID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "InvoiceID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand11.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsPosted", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsPosted", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand11.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_IsWebOrder", System.Data.SqlDbType.Bit, 1, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "IsWebOrder", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand11.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_LineMessage", System.Data.SqlDbType.VarChar, 500, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "LineMessage", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand11.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_OrderEntityID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "OrderEntityID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand11.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_ProductID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "ProductID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand11.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_QtyOrdered", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "QtyOrdered", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand11.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_Quantity", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "Quantity", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand11.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_RemoteEntityID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "RemoteEntityID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand11.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_SaleEntityID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "SaleEntityID", System.Data.DataRowVersion.Original, Nothing))
        Me.SqlDeleteCommand11.Parameters.Add(New System.Data.SqlClient.SqlParameter("@Original_UserUpdated", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, False, CType(0, Byte), CType(0, Byte), "UserUpdated", System.Data.DataRowVersion.Original, Nothing))
        '
        'daPreOrders
        '
        Me.daPreOrders.DeleteCommand = Me.SqlDeleteCommand11
        Me.daPreOrders.InsertCommand = Me.SqlInsertCommand11
        Me.daPreOrders.SelectCommand = Me.SqlSelectCommand11
    End Sub

End Class
