' Imports products from the Sheet1 worksheet of an Excel file into the product, price and
' inventory tables. Import reads the sheet over ODBC and then works inside one database
' transaction. It runs BeforeImport to load caches, passes each row with a positive first cell to
' ProcessImportLine as a pipe-joined line, and runs AfterImport before committing; any failure
' rolls everything back. Existing products are changed only when found in _InvProducts, which the
' Inventory setter loads, so Inventory is set before Import.
Imports clDatabase
Public Class clTFProductIOCC
    Inherits TFFileFromString

#Region "Classes Enums and Structures"
    ''' <summary>
    ''' Column positions of the four-field line that Import builds. Column 2 is a single price, used
    ''' as both sale and vendor price, and column 3 is the tax rate.
    ''' </summary>
    Public Enum TFProductIOFormatCC
        ORDERCODE
        SDESCRIPTION
        VENDORPRICE
        TAX
    End Enum
    Private Structure ImportLine
        Dim OrderCode As String
        Dim ShortDescription As String
        Dim SalePrice As String
        Dim VendorPrice As String
        Dim TaxRate As String
        Dim GroupID As String
        Dim GroupCode As String
        Dim IsActive As Boolean
        Dim ShortDescriptionSpanish As String
        Dim TinyDescription As String
        Dim ExemptAmount As Integer
        Dim IsIndigent As String
        Dim OutOfStock As Boolean
        Dim PhoneticDescription As String
        Dim UPCs() As String
    End Structure

    Public Enum TFProductIOFormat
        ORDERCODE = 0
        GROUPCODE = 1
        VENDORPRICE = 2
        SALEPRICE = 3
        TAXRATE = 4
        SDESCRIPTION = 5
        ISACTIVE = 6
        SDESCRIPTIONSPANISH = 7
        TINYDESCRIPTION = 8
        SALEUNIT = 9
        UNITQTY = 10
        EXEMPTAMOUNT = 11
        ISINDIGENT = 12
        OUTOFSTOCK = 13
        PHONETICDESC = 14
        UPCCOUNT = 18
        UPCSTART = 19
    End Enum
#End Region
    'Properties
    Private _SiteMaxItemCode As Integer = 0
    ''' <summary>
    ''' Bounds of the SITE ITEMS group's order code range, set in BeforeImport. While both are 0,
    ''' only order code 0 falls inside, and Import never passes a row whose first cell is not above
    ''' 0.
    ''' </summary>
    Private _SiteMinItemCode As Integer = 0
    ''' <summary>
    ''' Holds every stored product price. It is narrowed to one product with ActivateFilter so its
    ''' count can be compared with the number of lists in _PriceListList.
    ''' </summary>
    Private _ProductPriceList As New ProductPriceList
    Private _PriceListList As New PriceListList
    Private _CopyBulkUPCs As Boolean = False

#Region "Public Properties"
    Property Inventory As FinancialEntity
        Get
            Return _Inventory
        End Get
        Set(value As FinancialEntity)
            _Inventory = value
            ' Setting the inventory reloads its inventory products, which ProcessImportLine uses
            ' to decide whether an existing product may be changed.
            _InvProducts.DBFind(True, InventoryProductList.DBFindEnum.ByInventoryID, _Inventory.EntityID)
        End Set
    End Property
    Private _Inventory As FinancialEntity
#End Region

    Private _InvProducts As New InventoryProductList
    Private _ImportProducts As ProductList
    Private _TempUPCs As New ProductUPCList
    Private _AllUPCs As New ProductUPCList
    Private _TaxRate As Integer
    Private _Products As New ProductList
    Private _ProductGroups As New ProductGroupList
    Private _PriceList As New PriceList
    Private _Prices As New ProductPriceList
    Private _Line As ImportLine
    Private _UPCs As New ProductUPCList
    Private _FileVersion As Integer

#Region "Public Events"
    Public Event FileTransferFailure(ByVal Message As String)
#End Region

    Public Function Import()

        Validate()

        Dim retval
        Dim db As Database = GlobalSettings.Database
        Dim OK As Boolean = False
        Dim rownum As Integer
        Dim i As Integer
        Dim lastProgress As Integer = 0
        Dim firstRowSkipped As Boolean = True

        ' Reads through the ODBC Excel driver with Dbq pointing at _FileName, so the workbook is
        ' an .xls file with a sheet named Sheet1.
        Dim providerString As String = "Driver={Microsoft Excel Driver (*.xls)};DriverID=790;Dbq=" + _FileName + ";"
        Dim objDBConnection As New System.Data.Odbc.OdbcConnection(providerString)
        Dim cmd As New System.Data.Odbc.OdbcCommand("SELECT * FROM [Sheet1$]", objDBConnection)
        Dim daDataAdapter As New System.Data.Odbc.OdbcDataAdapter(cmd)
        Dim ds As New DataSet

        ' If opening or filling fails, the message is shown, OK stays False, and Import returns
        ' without touching the database.
        Try
            objDBConnection.Open()
            daDataAdapter.Fill(ds, "Sheet1")
            OK = True
        Catch ex As Exception
            MsgBox(ex.Message)
            Try

                objDBConnection.Close()

            Catch ex2 As Exception
                'don't care

            End Try

        End Try

        If OK Then
            Try

                ' BeforeImport, every row and AfterImport share one transaction. On any exception
                ' it is rolled back and the innermost exception is rethrown.
                db.JoinTransaction()
                BeforeImport()
                rownum = 0
                For Each row As DataRow In ds.Tables(0).Rows

                    If Not (IsDBNull(row(0))) AndAlso row(0) > 0 Then
                        rownum += 1
                        i += 1
                        If i >= 1 Then
                            ' Progress is processed rows over all sheet rows, so 50 of 200 gives
                            ' 25. Skipped rows stay in the total, so the figure ends below 100
                            ' when any row is skipped.
                            RaiseProgressUpdateEvent(CLng((rownum / ds.Tables(0).Rows.Count) * 100))
                            i = 0
                        End If
                        Dim line As String
                        line = row(0).ToString & "|" & row(1).ToString & "|" & row(2).ToString & "|" & row(3).ToString
                        ProcessImportLine(line, rownum)
                    End If
                Next
                AfterImport()
                db.CommitTransaction()
            Catch ex As Exception
                db.RollbackTransaction()
                Throw ex.GetBaseException
            Finally
                objDBConnection.Close()
            End Try
        End If
        objDBConnection.Close()
    End Function

    Protected Overrides Function ProcessImportLine(Line As String, LineNumber As Integer) As String
        '743|CURE ALLY TEA|200.00|65.00|7.00

        Dim Line2 As ImportLine = ParseCCProductLine(Line, LineNumber)
        ' The product is matched by order code in the cache that BeforeImport loaded, not by a
        ' fresh database query.
        Dim prod As Product = _Products.Find(ProductList.FindEnum.ByOrderCode, Line2.OrderCode)
        If prod Is Nothing Then
            prod = _Products.NewProduct
        End If
        Dim inv As InventoryProduct

        If Not prod.IsNew Then
            inv = _InvProducts.Find(InventoryProductList.FindEnum.ByProductID, prod.ProductID)
        End If

        ' New products are always written. An existing product is changed only when it has a
        ' record in the chosen inventory that is not flagged as an onsite item; otherwise the line
        ' has no effect.
        If prod.IsNew OrElse (Not inv Is Nothing AndAlso Not inv.IsOnsiteItem) Then
            prod.OrderCode = Line2.OrderCode
            prod.SalePrice = Line2.SalePrice
            prod.VendorPrice = Line2.VendorPrice
            prod.ShortDescription = Line2.ShortDescription
            prod.TaxRatePercent = Line2.TaxRate
            prod.IsActive = Line2.IsActive
            ' Order codes inside the SITE ITEMS range are forced inactive. With a range of 900 to
            ' 999, a code of 950 is imported inactive.
            If prod.OrderCode >= _SiteMinItemCode And prod.OrderCode <= _SiteMaxItemCode Then
                prod.IsActive = False
            End If

            prod.AssignGroupCode(Line2.GroupCode)

            Dim prodprice As ProductPrice

            ' For a new product, its stored prices are searched for the onsite customer's price
            ' list entry; an existing product uses the cached _Prices. Either way prodprice may
            ' remain Nothing.
            If prod.IsNew Then
                prod.DBNew()
                Dim newprodpricelist As New ProductPriceList
                newprodpricelist.DBFind(ProductPriceList.DBFindEnum.ByProductID, prod.ProductID)
                For Each tprodprice As ProductPrice In newprodpricelist
                    If tprodprice.PriceListID = GlobalSettings.OnsiteCustomerDetail.PriceListID Then
                        prodprice = tprodprice
                        Exit For
                    End If
                Next
            Else
                prod.DBUpdate()
                prodprice = _Prices.Find(ProductPriceList.FindEnum.ByProductID, prod.ProductID)
            End If

            If Not prodprice Is Nothing Then
                _ProductPriceList.ActivateFilter("ProductID = " & prodprice.ProductID)
            End If
            ' The filter above narrows _ProductPriceList to this product. If the product lacks an
            ' entry on some price list, or no onsite entry was found, every missing entry is
            ' created inactive with zero prices and tax.
            If _ProductPriceList.Count <> _PriceListList.Count OrElse prodprice Is Nothing Then
                'create a price for all price lists
                Dim tprodprice As New ProductPriceList
                tprodprice.DBFind(ProductPriceList.DBFindEnum.ByProductID, prod.ProductID)
                Dim tpl As New PriceListList
                tpl.DBFind(PriceListList.DBFindEnum.All, 0, True)
                For Each pl As PriceList In tpl
                    ' Exit For leaves prodprice on the matching entry. Otherwise it holds Nothing
                    ' or an entry with another list's ID, and the check below creates the entry.
                    For Each prodprice In tprodprice
                        If prodprice.PriceListID = pl.PriceListID Then
                            Exit For
                        End If
                    Next
                    If prodprice Is Nothing OrElse Not prodprice.PriceListID = pl.PriceListID Then
                        prodprice = tprodprice.NewProductPrice
                        prodprice.IsActive = False
                        prodprice.PriceListID = pl.PriceListID
                        prodprice.ProductID = prod.ProductID
                        prodprice.ResidentPrice = 0
                        prodprice.SitePrice = 0
                        prodprice.TaxRate = 0
                        prodprice.DBNew()
                    End If
                Next
                ' _Prices is reloaded so the entries just created are included. A product still
                ' without an onsite entry aborts the whole import.
                _Prices.DBFind(ProductPriceList.DBFindEnum.ByPriceListID, GlobalSettings.OnsiteCustomerDetail.PriceListID)
                prodprice = _Prices.Find(ProductPriceList.FindEnum.ByProductID, prod.ProductID)
                If prodprice Is Nothing Then
                    Throw New Exception("Did not find pricing entry for product")
                End If
            End If
            prodprice.IsActive = prod.IsActive
            ' Web activity is only switched off here, when the product became inactive, and never
            ' switched on.
            If prodprice.IsActiveWeb AndAlso Boolean.Parse(prod.IsActive) = False Then
                prodprice.IsActiveWeb = False
            End If
            prodprice.ResidentPrice = Line2.SalePrice
            prodprice.SitePrice = Line2.VendorPrice
            prodprice.TaxRate = Line2.TaxRate
            ' Taxability follows the rate: a rate of 7.00 sets both flags and 0 clears them.
            If Line2.TaxRate > 0 Then
                prodprice.IsTaxable = True
                prodprice.WebTaxable = True
            Else
                prodprice.IsTaxable = False
                prodprice.WebTaxable = False
            End If
            prodprice.DBUpdate()
            ' With OnsiteInventoryOnly set, the product's record in this inventory becomes an
            ' onsite item, so later imports skip that product. The first found record is the one
            ' used.
            If GlobalSettings.UserOptions.OnsiteInventoryOnly = True Then
                Dim iplist As New InventoryProductList
                iplist.DBFind(True, InventoryProductList.MultiParameterDBFindEnum.ByInventoryAndProductIDs, _Inventory.EntityID, prod.ProductID)
                inv = iplist.Item(0)
                inv.IsOnsiteItem = True
                inv.DBUpdate()
            End If

            ' Every product written by this import loses all its stored UPCs.
            _UPCs.DBDeleteUPCList(prod.ProductID)

        End If
    End Function

    Protected Overrides Function BeforeImport() As String
        _Products = New ProductList
        _Products.DBFind(True, ProductList.DBFindEnum.AllProducts, 0)
        _ProductGroups = New ProductGroupList
        _ProductGroups.DBFind(ProductGroupList.DBFindEnum.All, 0)
        _AllUPCs.DBFind(ProductUPCList.DBFindEnum.All, 0)
        _Prices.DBFind(ProductPriceList.DBFindEnum.ByPriceListID, GlobalSettings.OnsiteCustomerDetail.PriceListID)

        For Each ig As ProductGroup In _ProductGroups
            ' The group named SITE ITEMS, compared ignoring case and outer spaces, supplies the
            ' range that ProcessImportLine deactivates. If several groups match, the last one
            ' wins.
            If ig.Name.Trim.ToUpper = "SITE ITEMS" Then
                _SiteMinItemCode = ig.MinItemCode
                _SiteMaxItemCode = ig.MaxItemCode

            End If
        Next

        _ProductPriceList.DBFind(ProductPriceList.DBFindEnum.All, Nothing)
        _PriceListList.DBFind(PriceListList.DBFindEnum.All, Nothing)

        RaiseMaximumChangedEvent(100)
    End Function

    Protected Overrides Function AfterImport() As String
        Dim cdl As New CustomerDetailList
        cdl.DBFind(CustomerDetailList.DBFindEnum.ByID, GlobalSettings.OnsiteCustomerDetail.DetailID)
        cdl(0).TaxRate = _TaxRate
        cdl.DBUpdate()
        RaiseEvent ImportComplete()

    End Function

#Region "Event Methods"
    Public Event ImportComplete()
#End Region

    Private Function ParseCCProductLine(Line As String, LineNumber As Integer) As ImportLine
        'input 7cherry pie|30.00|30.00|6.9
        Dim tsa() As String = Line.Split("|")
        ' Fields are taken by TFProductIOFormatCC position, so a line with fewer than four fields
        ' raises an index error and the import rolls back.
        ParseCCProductLine.OrderCode = tsa(TFProductIOFormatCC.ORDERCODE)
        ParseCCProductLine.ShortDescription = tsa(TFProductIOFormatCC.SDESCRIPTION)
        ' Dollar signs are trimmed from both ends and the price is scaled by 100, so "$30.00"
        ' gives "3000" for both sale and vendor price. A non-numeric price gives "0.00".
        If IsNumeric(tsa(TFProductIOFormatCC.VENDORPRICE).Trim(New Char() {"$"})) Then
            ParseCCProductLine.SalePrice = CStr(CDbl(tsa(TFProductIOFormatCC.VENDORPRICE).Trim(New Char() {"$"})) * 100)
            ParseCCProductLine.VendorPrice = CStr(CDbl(tsa(TFProductIOFormatCC.VENDORPRICE).Trim(New Char() {"$"})) * 100)
        Else
            ParseCCProductLine.SalePrice = "0.00"
            ParseCCProductLine.VendorPrice = "0.00"
        End If
        ParseCCProductLine.TaxRate = tsa(TFProductIOFormatCC.TAX)
        ' Every product imported in this format gets group code 9, and its tax rate is kept as
        ' unscaled text.
        ParseCCProductLine.GroupCode = 9

        ' IsActive is true only for a positive scaled price, so a zero or non-numeric price leaves
        ' the product inactive.
        If IsNumeric(ParseCCProductLine.SalePrice) Then
            If ParseCCProductLine.SalePrice > 0 Then
                ParseCCProductLine.IsActive = True
            Else
                ParseCCProductLine.IsActive = False
            End If
        End If

    End Function


End Class
