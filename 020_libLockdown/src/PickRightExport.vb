' Builds a fixed-width text import file for one invoice, or for one resident's share of it, in the
' inherited file contents. Export finds the invoice's primary financial entity and its inventory
' details, picks the output file name and calls ExportDetails. ExportDetails builds the detail
' lines first, and as it does so UnitOfWork counts them. Export then builds one header line
' carrying that count, puts it ahead of the details and calls AfterExport to write the file.
' Export and ExportDetails never clear Header, Details or UnitOfWork, so repeated calls on one
' object keep adding to what earlier calls built.
Imports System.IO

Public Class PickRightExport
    Inherits TFFileFromString
    Private Header As New Text.StringBuilder
    Private Details As New Text.StringBuilder
    ''' <summary>
    ''' Holds the 1-based sequence number for the next detail line, so after the details are built
    ''' it is one past their count. For example, three detail lines leave it at 4, and the header
    ''' reports 3.
    ''' </summary>
    Dim UnitOfWork As Integer = 1
    Public Sub BeforeExport()

    End Sub
    ''' <summary>
    ''' With a Resident, the file is named RC plus the resident's ID and holds only that resident's
    ''' detail rows. Without one, it is named by the invoice Reference. StopNumber fills a
    ''' 5-character header field.
    ''' </summary>
    Public Sub Export(ByVal Invoice As Transaction, ByVal Resident As CustomerEntity, ByVal StopNumber As Integer)
        Dim entityList As New FinancialEntityList
        Dim entity As FinancialEntity
        Dim cl As New ContactList
        Dim contact As Contact
        Dim idl As New InventoryDetailList
        entityList.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, Invoice.PrimaryEntityID)
        ' The first matching entity supplies the name used in the header.
        entity = entityList(0)
        cl.DBFind(ContactList.DBFindEnum.ByEntityID, entity.EntityID)
        If cl.Count > 0 Then contact = cl(0)
        idl.DBFind(True, InventoryDetailList.DBFindEnum.ByTransactionID, Invoice.TransactionID)
        If Resident IsNot Nothing Then
            ' _FileName is the real path under the station's site folder, while
            ' _SharedDocumentFileName is the same file name under the literal "[SiteFolder]"
            ' prefix.
            _FileName = Path.Combine(GlobalSettings.StationConfig.SiteFolder, "RC" & Resident.CustomerEntityID.ToString & ".imp")
            _SharedDocumentFileName = Path.Combine("[SiteFolder]", "RC" & Resident.CustomerEntityID.ToString & ".imp")
        Else
            _FileName = Path.Combine(GlobalSettings.StationConfig.SiteFolder, Invoice.Reference.ToString & ".imp")
            _SharedDocumentFileName = Path.Combine("[SiteFolder]", Invoice.Reference.ToString & ".imp")
        End If
        'Export details
        ExportDetails(idl, Resident)
        ' The header is composed only after ExportDetails has run, because its line-count field
        ' depends on UnitOfWork having been advanced by each detail line.
        Header.Append("H")
        If Resident IsNot Nothing Then
            Header.Append(("RC" & Resident.CustomerEntityID.ToString).PadRight(16))
        Else
            Header.Append(Invoice.Reference.ToString.PadRight(16))
        End If
        If Resident IsNot Nothing Then
            ' PadRight followed by Substring forces an exact width. A 5-character name gains 25
            ' spaces, and a 40-character name is cut to its first 30.
            Header.Append(Resident.Name.PadRight(30, " "c).Substring(0, 30))
            Header.Append(Resident.SSNString.Trim.PadRight(10).Substring(0, 10))
        Else
            Header.Append(entity.Name.PadRight(30, " "c).Substring(0, 30))
            ' Exports without a resident leave this 10-character field blank.
            Header.Append("".PadRight(10).Substring(0, 10))
        End If
        'Reserved Field
        Header.Append("".PadRight(14))
        'Line Count
        Header.Append(CStr(UnitOfWork - 1).PadRight(6))
        Header.Append(Invoice.Reference.ToString.PadRight(16))
        Header.Append(Invoice.InvoiceID.ToString.PadRight(16))
        'control ID
        Header.Append("".PadRight(16))
        ' This field is padded with spaces and cut to 25.
        Header.Append(entity.Name.PadRight(25).Substring(0, 25))
        Header.Append(StopNumber.ToString.PadRight(5))
        If Resident IsNot Nothing Then
            ' The four location parts are joined by single spaces and trimmed, so empty trailing
            ' parts leave no gap. For example, "12", "", "", "" becomes "12" padded to 75.
            Header.Append((Resident.Location1 & " " & Resident.Location2 & " " & Resident.Location3 & " " & Resident.Location4).Trim.PadRight(75).Substring(0, 75))
            Header.Append("".PadRight(2).Substring(0, 2))
            Header.Append("".PadRight(10).Substring(0, 10))
            Header.Append("".PadRight(20).Substring(0, 20))
        Else
            ' These three 25-character blanks take the same 75 characters as the resident address,
            ' so both branches give records of equal width.
            Header.Append("".PadRight(25).Substring(0, 25))
            Header.Append("".PadRight(25))
            Header.Append("".PadRight(25).Substring(0, 25))
            Header.Append("".PadRight(2).Substring(0, 2))
            Header.Append("".PadRight(10).Substring(0, 10))
            Header.Append("".PadRight(20).Substring(0, 20))
        End If

        ' Both date fields hold the day after DatePosted. The first uses CStr, so its form follows
        ' the current culture and is cut to 10 characters, while the second is always the 8-digit
        ' yyyyMMdd form.
        Header.Append(CStr(Invoice.DatePosted.AddDays(1)).PadRight(10).Substring(0, 10))
        Header.Append(CStr(Invoice.DatePosted.AddDays(1).ToString("yyyyMMdd")).PadRight(8).Substring(0, 8))
        Header.Append("".PadRight(3))
        Header.Append("LOCKOUT".PadRight(10))
        Header.Append("LOCKOUT".PadRight(20))
        Header.Append("".PadRight(5))
        Header.Append("N")
        ' The original comment is fitted to exactly 35 characters, and the five blank fields after
        ' it keep the same width.
        Header.Append(Invoice.CommentOrig.PadRight(35).Substring(0, 35))
        Header.Append("".PadRight(35))
        Header.Append("".PadRight(35))
        Header.Append("".PadRight(35))
        Header.Append("".PadRight(35))
        Header.Append("".PadRight(35))
        'reserved
        Header.Append("".PadRight(30))
        Header.Append("".PadRight(5))
        Header.Append("".PadRight(5))
        Header.Append("".PadRight(10))
        Header.Append("".PadRight(10))
        'chg rsn desc
        Header.Append("".PadRight(30))
        Header.Append("N")
        Header.Append("".PadRight(28))
        Header.Append(vbNewLine)
        ' The header line, ending in vbNewLine, is appended before every detail line already held
        ' in Details.
        _FileContents.Append(Header.ToString & Details.ToString)
        AfterExport()
    End Sub
    ''' <summary>
    ''' For each qualifying detail row, a kit product gives one line per part product and any other
    ''' product gives one line. Each line starts with "DP" and a sequence number.
    ''' </summary>
    Public Sub ExportDetails(ByVal InvoiceDetails As InventoryDetailList, ByVal Resident As CustomerEntity)
        Dim ResidentOnly As Boolean = False
        Dim upcl As New ProductUPCList
        Dim upc As ProductUPC
        Dim ipl As New InventoryProductList
        Dim ip As InventoryProduct
        Dim vpl As New VendorProductList
        ' All active vendor products are loaded once. Each product then narrows this list with a
        ' ProductID filter rather than a new lookup.
        vpl.DBFind(VendorProductList.DBFindEnum.AllActive, 0)
        Dim vp As VendorProduct
        Dim cel As New CustomerEntityList
        ' If any row has Type 5, only ResidentOrder rows are exported. Otherwise only
        ' InventorySale rows are exported.
        InvoiceDetails.ActivateFilter("Type=5", "", DataViewRowState.CurrentRows)
        If InvoiceDetails.Count > 0 Then
            ResidentOnly = False
        Else
            ResidentOnly = True
        End If
        ' The filter is cleared before the optional resident filter, so the Type 5 test above
        ' covers every row of the invoice.
        InvoiceDetails.DeactivateFilter()
        If Resident IsNot Nothing Then
            InvoiceDetails.ActivateFilter("CustomerEntityID = " & Resident.CustomerEntityID, "", DataViewRowState.CurrentRows)
        End If
        For Each RCDetail As InventoryDetail In InvoiceDetails
            ' Rows with zero QtyOrdered never produce a line.
            If RCDetail.QtyOrdered <> 0 AndAlso ((RCDetail.Type = InventoryDetail.InventoryDetailType.ResidentOrder AndAlso ResidentOnly = False) OrElse (ResidentOnly = True AndAlso RCDetail.Type = InventoryDetail.InventoryDetailType.InventorySale)) Then
                Dim prL As New ProductList
                Dim KPL As New KitProductsList
                ' For a kit, prL is cleared and then filled by one lookup per part product. KPL
                ' stays empty for other products, and later code uses its count to tell kit lines
                ' apart.
                If GlobalSettings.AllProducts.Find(ProductList.FindEnum.ByProductID, RCDetail.ProductID).IsKit = True Then
                    KPL.DBFind(KitProductsList.DBFindEnum.ByKitID, RCDetail.ProductID)
                    prL.Clear()
                    For Each Prt1 As KitProducts In KPL
                        prL.DBFind(False, ProductList.DBFindEnum.ByProductID, Prt1.PartProductID)
                    Next
                Else
                    prL.DBFind(True, ProductList.DBFindEnum.ByProductID, RCDetail.ProductID)
                End If
                For Each pr As Product In prL
                    upcl.DBFind(ProductUPCList.DBFindEnum.ByProductID, pr.ProductID)
                    ipl.DBFind(True, InventoryProductList.DBFindEnum.ByProductID, pr.ProductID)
                    vpl.ActivateFilter("ProductID = " & pr.ProductID, "", DataViewRowState.CurrentRows)
                    Details.Append("D")
                    Details.Append("P")
                    ' Each line gets the current UnitOfWork, which advances after the line is
                    ' finished.
                    Details.Append(CStr(UnitOfWork).PadRight(6))
                    If upcl.Count > 0 Then
                        Details.Append(upcl(0).UPC.PadRight(20).Substring(0, 20))
                    Else
                        Details.Append("".PadRight(20))
                    End If
                    Details.Append(GlobalSettings.AllProducts.Find(ProductList.FindEnum.ByProductID, pr.ProductID).ShortDescription.PadRight(30).Substring(0, 30))
                    If KPL.Count > 0 Then
                        ' A kit part's quantity is the ordered quantity times the part's quantity
                        ' per kit. For example, 2 kits with 3 of a part per kit gives 6.
                        Details.Append(CStr(RCDetail.QtyOrdered * KPL.Find(KitProductsList.FindEnum.ByPartProductID, pr.ProductID).Qty).PadRight(4))
                    Else
                        Details.Append(CStr(RCDetail.QtyOrdered).PadRight(4))
                    End If
                    ' Stock location is right-aligned with PadLeft, unlike the neighbouring
                    ' fields, and comes from the product's first inventory record.
                    Details.Append(ipl(0).StockLocation.ToString.PadLeft(10))
                    Details.Append(GlobalSettings.AllProducts.Find(ProductList.FindEnum.ByProductID, pr.ProductID).OrderCode.ToString.PadRight(10))
                    ' The customer name is written only when the product has an active vendor
                    ' product. Both branches emit the same blank widths before it, so the record
                    ' length is unchanged.
                    If vpl.Count > 0 Then
                        Details.Append("".PadRight(20))
                        Details.Append("".ToString.PadRight(7))
                        Details.Append("".PadRight(7))
                        Details.Append("".PadRight(7))
                        Details.Append("".PadRight(10))
                        If RCDetail.CustomerEntityID > 0 Then
                            ' The customer is looked up again for each line, and the first match's
                            ' name is fitted to 30 characters.
                            cel.DBFind(True, CustomerEntityList.DBFindEnum.ByID, RCDetail.CustomerEntityID)
                            Details.Append(cel(0).Name.ToString.PadRight(30).Substring(0, 30))
                        Else
                            Details.Append("".PadRight(30).Substring(0, 30))
                        End If
                    Else
                        Details.Append("".PadRight(20))
                        Details.Append("".ToString.PadRight(7))
                        Details.Append("".PadRight(7))
                        Details.Append("".PadRight(7))
                        Details.Append("".PadRight(10))
                        Details.Append("".PadRight(30).Substring(0, 30))
                    End If
                    Details.Append("".PadRight(10))
                    If KPL.Count > 0 Then
                        ' Kit part lines carry the kit's own order code, found through
                        ' RCDetail.ProductID rather than the part's.
                        Details.Append(GlobalSettings.AllProducts.Find(ProductList.FindEnum.ByProductID, RCDetail.ProductID).OrderCode.ToString.PadRight(10).Substring(0, 10))
                    Else
                        Details.Append("".PadRight(10))
                    End If
                    Details.Append(" ")
                    Details.Append("".PadRight(1))
                    Details.Append("".PadRight(10))
                    Details.Append(" ")
                    Details.Append(" ")
                    Details.Append(" ")


                    ' Quantity on hand is computed over GlobalSettings.InventoryLocations as of
                    ' modMisc.DateNow.
                    Details.Append(GlobalSettings.AllProducts.Find(ProductList.FindEnum.ByProductID, pr.ProductID).GetQtyOnHand(Nothing, GlobalSettings.InventoryLocations, modMisc.DateNow, True).ToString.PadRight(5))
                    Details.Append(CStr(GlobalSettings.AllProducts.Find(ProductList.FindEnum.ByProductID, pr.ProductID).LastPurchaseDate.ToString("yyyyMMdd")).PadRight(10))
                    Details.Append(RCDetail.ResidentPrice.ToString.PadRight(5))
                    ' The UPC is written a second time here, using the same first-UPC-or-blank
                    ' rule as earlier.
                    If upcl.Count > 0 Then
                        Details.Append(upcl(0).UPC.PadRight(20).Substring(0, 20))
                    Else
                        Details.Append("".PadRight(20))
                    End If
                    Details.Append(RCDetail.TaxRate.ToString.PadRight(4))
                    Details.Append(RCDetail.TaxRate2.ToString.PadRight(4))
                    Details.Append("N")
                    Details.Append("".PadRight(1))
                    Details.Append("  ")
                    Details.Append("".PadRight(35))
                    Details.Append("".PadRight(35))
                    Details.Append("".PadRight(35))
                    Details.Append("".PadRight(6))
                    Details.Append("".PadRight(18))
                    Details.Append("  ")
                    Details.Append("  ")
                    Details.Append("".PadRight(7))
                    Details.Append("".PadRight(35))
                    Details.Append("".PadRight(35))
                    Details.Append("".PadRight(180))
                    Details.Append(vbNewLine)
                    ' Incrementing once per emitted line keeps the header's UnitOfWork - 1 equal
                    ' to the number of detail lines.
                    UnitOfWork += 1
                Next
            End If
        Next
    End Sub
    ''' <summary>
    ''' Writes the built contents with ExportFile when shared folders are allowed, and with
    ''' ExportSharedFolder otherwise. If the first attempt throws, the same call is tried once more
    ''' inside the Catch, and a second failure propagates to the caller.
    ''' </summary>
    Public Sub AfterExport()
        Try
            If GlobalSettings.StationConfig.AllowSharedFolders Then
                ExportFile(Nothing)
            Else
                ExportSharedFolder()
            End If
        Catch ex As Exception
            If GlobalSettings.StationConfig.AllowSharedFolders Then
                ExportFile(Nothing)
            Else
                ExportSharedFolder()
            End If
        End Try

    End Sub
End Class
