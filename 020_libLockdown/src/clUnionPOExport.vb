''' <summary>
''' Builds a purchase order as comma-separated text in the inherited _FileContents buffer and then
''' exports it. It writes a header row (order date, reference, vendor sub-account, entity name,
''' order total) and then one row per inventory detail line of the transaction.
''' </summary>
Public Class clUnionPOExport
    Inherits TFFileFromString

    Public Sub ExportPO(ByVal POTransactionID As Transaction)

        ' The blank fifth header column matches the extra empty field appended after the entity
        ' name.
        _FileContents.Append("Order Date,Customer PO#,Customer Account,Customer Name,,Order Total" & vbNewLine)
        _FileContents.Append(POTransactionID.DatePosted.ToString("M/dd/yyyy") & ",")
        _FileContents.Append(POTransactionID.Reference & ",")
        Dim fl As New FinancialEntityList()
        fl.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, POTransactionID.PrimaryEntityID)

        ' Takes the first match, so the transaction's primary entity must exist in the database.
        Dim f As FinancialEntity = fl(0)

        Dim SubAccountNumber As New VendorDetailList
        SubAccountNumber.DBFind(VendorDetailList.DBFindEnum.ByEntityID, f.EntityID)

        Dim SAN As VendorDetail
        ' With no vendor detail row, the sub-account column is left empty but still
        ' comma-delimited, keeping later columns aligned.
        If SubAccountNumber.Count > 0 Then
            SAN = SubAccountNumber(0) 'check for success in the future
        Else
            SAN = Nothing
        End If
        If Not SAN Is Nothing Then
            _FileContents.Append(SAN.SubAccountNumber & ",")
        Else
            _FileContents.Append(",")
        End If
        _FileContents.Append(f.Name & ",")
        _FileContents.Append(",")

        Dim InvDetails As New InventoryDetailList
        InvDetails.DBFind(True, InventoryDetailList.DBFindEnum.ByTransactionID, POTransactionID.TransactionID)

        Dim vl As New VendorProductList
        vl.DBFind(VendorProductList.DBFindEnum.All, 0)

        Dim vla As VendorProduct

        Dim ID As InventoryDetail
        Dim OrderTotal As Long = 0
        ' The total is the sum of VendorPrice times UnitsOrdered per line. For example, lines of
        ' 250×4 and 100×3 give 1300.
        For Each ID In InvDetails
                OrderTotal = CLng(OrderTotal + ID.VendorPrice * ID.UnitsOrdered)
        Next

        _FileContents.Append(MoneyFormatShort(OrderTotal) & vbNewLine)
        _FileContents.Append("Item Quantity,Item #,UOM,Description,Unit Price,Extended Price" & vbNewLine)

        For Each ID In InvDetails
                _FileContents.Append(ID.QtyOrdered & ",")
                _FileContents.Append(ID.SKU & ",")
                _FileContents.Append(ID.DisplayPurchaseUnit & ",")
            ' The description is looked up in the list of all vendor products loaded once before
            ' the loop, not queried per line.
            vla = vl.Find(VendorProductList.FindEnum.ByVendorProductID, ID.VendorProductID, True)

            _FileContents.Append(vla.PurchaseName & ",")
                _FileContents.Append(MoneyFormat(ID.VendorPrice) & ",")
                _FileContents.Append(MoneyFormat(CLng(ID.VendorPrice * ID.UnitsOrdered)) & vbNewLine)

            Next

            If GlobalSettings.StationConfig.AllowSharedFolders Then
            ExportFile(Nothing)
        Else
            ExportSharedFolder()
        End If

    End Sub
End Class
