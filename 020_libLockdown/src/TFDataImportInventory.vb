' Imports a legacy Access database into the current system: company details, vendors, products
' with their vendor links, customer sites with their own price lists, site prices and on-hand
' stock. LoadTCDatabase opens the source file and runs the import steps in a fixed order, because
' later steps read the ID cross-reference tables that earlier steps fill. The Hashtable fields map
' source IDs to new entity, product and price list IDs, and reverse maps exist where a later step
' starts from the new ID. Each step reads its source table row by row and writes new records
' through the list and entity classes with DBNew or DBUpdate. The stock step ends by posting a
' single inventory receipt adjustment.
Imports clDatabase

Public Class TFDataImportInventory

    ''' <summary>
    ''' These are the cross-reference tables that import steps fill and later steps read.
    ''' VendorIDMap maps source vendor IDs to new entity IDs, and ProductIDMap and iProdIDMap map
    ''' source product IDs to new product IDs and back. PricelistIDMap maps a source facility to its
    ''' new price list, and CustomerIDMap and FacilityIDMap map facilities to site entities and
    ''' back. On a duplicate source key the first mapping added is kept.
    ''' </summary>
    Private VendorIDMap As New Hashtable
    Private ProductIDMap As New Hashtable
    Private CustomerIDMap As New Hashtable
    Private PricelistIDMap As New Hashtable
    Private FacilityIDMap As New Hashtable
    Private iProdIDMap As New Hashtable

    Private _sPath As String

    Public Function LoadTCDatabase(ByVal sPath As String)
        Dim GlobalDB As Database = GlobalSettings.Database
        Try
            _sPath = sPath

            ' The source is opened through the Jet OLE DB 4.0 provider, with the file at sPath as
            ' the data source.
            Dim TCDatabase As New Database(DataProviderType.OLEDB, "Provider=Microsoft.Jet.OLEDB.4.0;User ID=Admin;Data Source=" & sPath & ";Mode=Share Deny None;Jet OLEDB:Engine Type=4;Jet OLEDB:Database Locking Mode=0;Jet OLEDB:Global Partial Bulk Ops=2;Jet OLEDB:Global Bulk Transactions=1;Jet OLEDB:Create System Database=False;Jet OLEDB:Encrypt Database=False;Jet OLEDB:Don't Copy Locale on Compact=False;Jet OLEDB:Compact Without Replica Repair=False;Jet OLEDB:SFP=False")

            ' The order matters: vendors must be mapped before products link to them, products and
            ' sites before pricing, and products before stock. An exception from any step ends the
            ' run at that step and shows its message in a box, and the later steps are skipped.
            Call ProcessCompanyTable(TCDatabase)
            Call OpenTCVendors(TCDatabase)
            Call OpenTCProducts(TCDatabase)
            Call OpenTCSiteCustomers(TCDatabase)
            Call OpenTCPricing(TCDatabase)
            Call TransferInitialStock(TCDatabase)

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Function

    Private Function ProcessCompanyTable(ByRef TCDatabase As Database)
        Dim Reader As IDataReader
        Dim Contacts As ContactList


        Dim Contact As Contact
        Reader = TCDatabase.GetReader("SELECT * FROM Company")

        ' Every Company row overwrites the site name and adds a new primary contact with EntityID
        ' 0. With several rows, the last row's name is the one left on the site.
        While Reader.Read = True
            GlobalSettings.Site.Name = DBToString(Reader("sName"))

            Contacts = New ContactList
            Contact = Contacts.NewContact

            Contact.FirstName = GlobalSettings.Site.Name
            Contact.BusinessCity = DBToString(Reader("sCity"))
            Contact.BusinessStreet = DBToString(Reader("sAddress"))
            Contact.BusinessState = DBToString(Reader("sState"))
            Contact.BusinessZIP = DBToString(Reader("sZIP"))
            Contact.BusinessPhone = DBToString(Reader("sPhone"))
            Contact.BusinessFax = DBToString(Reader("sFax"))
            Contact.Type = Contact.ContactType.Primary
            Contact.EntityID = 0
            Contact.DBNew(Nothing)

            ' The site record is saved once per row, after its contact.
            GlobalSettings.Site.DBUpdate(Nothing)
        End While
        Reader.Close()

    End Function

    Private Function OpenTCVendors(ByVal TCDatabase As Database)
        Dim Reader As IDataReader
        Dim Entity As FinancialEntity = Nothing

        Dim Entities As New FinancialEntityList
        Dim VendorDetails As New VendorDetailList
        Dim VDetail As VendorDetail = Nothing
        Dim Contacts As New ContactList

        'Get the vendors
        Reader = TCDatabase.GetReader("SELECT Vendors.* FROM Vendors")

        ' Each vendor row creates a vendor entity, a vendor detail holding the account number as
        ' Code, and one primary contact built from the same row's address fields.
        While Reader.Read = True
            Entity = Entities.NewEntity
            VDetail = VendorDetails.NewVendorDetail

            Entity.Name = DBToString(Reader("sName"))
            Entity.EntityGroup = FinancialEntity.EntityGroupEnum.Vendor
            Entity.Comment = DBToString(Reader("sNotes"))

            ' The detail, the map entry and the contact all read Entity.EntityID after this call,
            ' so it must stay ahead of them.
            Entity.OpenEntity(GlobalSettings.Database, 0, Transaction.AddTypeEnum.Cash, "IMPORT", False, Now, Now, "", 0, 0, False)
            VDetail.Code = DBToString(Reader("sAccountNumber"))
            VDetail.EntityID = Entity.EntityID
            VDetail.DBNew(Nothing)

            ' A repeated iVendorID keeps its first entity. The later vendor is still created, but
            ' products cannot link to it through the map.
            If VendorIDMap.ContainsKey(Reader("iVendorID")) = False Then
                VendorIDMap.Add(Reader!iVendorID, Entity.EntityID)
            End If

            Dim VendorContact As Contact = Contacts.NewContact
            VendorContact.FirstName = DBToString(Reader("sContactName"))
            VendorContact.BusinessCity = DBToString(Reader("sCity"))
            VendorContact.BusinessStreet = DBToString(Reader("sAddress"))
            VendorContact.BusinessState = DBToString(Reader("sState"))
            VendorContact.BusinessZIP = DBToString(Reader("sZIP"))
            VendorContact.BusinessPhone = DBToString(Reader("sPhone"))
            VendorContact.BusinessFax = DBToString(Reader("sFax"))
            VendorContact.Type = Contact.ContactType.Primary
            VendorContact.EntityID = Entity.EntityID
            VendorContact.DBNew(Nothing)

        End While

        Reader.Close()

    End Function

    Private Function OpenTCProducts(ByVal TCDatabase As Database)
        Dim Reader As IDataReader
        Dim Product As Product
        Dim Products As New ProductList
        Dim InventoryProducts As New InventoryProductList
        Dim IProduct As InventoryProduct

        Dim Vendor As FinancialEntity
        Dim Vendors As New FinancialEntityList
        Dim VendorDetails As New VendorDetailList
        Dim VDetail As VendorDetail
        Dim VendorGuid As Integer
        Dim VendorProducts As New VendorProductList
        Dim VendorProduct As VendorProduct
        Dim ContactListList = New ContactList

        Dim PrimaryVendorID As Integer

        ' All vendor entities are loaded once before the loop, so each product's vendors can be
        ' looked up by entity ID.
        Vendors.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Vendor)

        Reader = TCDatabase.GetReader("SELECT Products.* FROM Products")

        While Reader.Read = True
            ' Reset per row, so a secondary vendor is compared only against this product's own
            ' primary.
            PrimaryVendorID = 0

            Product = Products.NewProduct
            Product.IsActive = True
            Product.ShortDescription = DBToString(Reader!sItemName)
            Product.OrderCode = DBToLong(Reader!iItemNum)
            Product.LongDescription = Product.ShortDescription

            Product.AssignGroupCode(0)
            Product.DBNew(Nothing)

            ' Precondition: after DBNew, the new product must already have an inventory row at the
            ' first inventory location, because item 0 of the result is used directly.
            InventoryProducts.DBFind(True, InventoryProductList.MultiParameterDBFindEnum.ByInventoryAndProductIDs, GlobalSettings.InventoryLocations(0), Product.ProductID)
            IProduct = InventoryProducts(0)
            ' iReorderAt becomes the reorder quantity and iPicslipPriority the stock location.
            ' This is the first of two saves of the inventory row.
            IProduct.QtyReorder = DBToLong(Reader!iReorderAt)
            IProduct.IsQtyTracked = True
            IProduct.StockLocation = DBToLong(Reader!iPicslipPriority)
            IProduct.DBUpdate(Nothing)

            ' ProductIDMap goes from source iProdID to the new ProductID for pricing and stock.
            ' iProdIDMap goes back, keyed by the new ID as text, so TransferInitialStock can query
            ' the source audit trail.
            If ProductIDMap.ContainsKey(Reader!iProdID) = False Then
                ProductIDMap.Add(Reader!iProdID, Product.ProductID)
            End If

            If iProdIDMap.ContainsKey(Product.ProductID.ToString) = False Then
                iProdIDMap.Add(Product.ProductID.ToString, Reader!iProdID)
            End If

            ' A primary vendor is linked only when its source ID is positive and was mapped by
            ' OpenTCVendors; otherwise PrimaryVendorID stays 0.
            If DBToLong(Reader!iPrimaryVendorID) > 0 AndAlso VendorIDMap.ContainsKey(Reader!iPrimaryVendorID) Then
                ' Hashtable compares boxed keys with Equals, so this key must have the same
                ' runtime type as iVendorID had when added.
                VendorGuid = VendorIDMap(Reader!iPrimaryVendorID)
                PrimaryVendorID = VendorGuid
                IProduct.Vendor1ID = VendorGuid

                Vendor = Vendors.Find(VendorGuid)
                VendorProduct = VendorProducts.NewVendorProduct
                VendorProduct.EntityID = Vendor.EntityID
                VendorProduct.ProductID = Product.ProductID
                VendorProduct.PurchaseName = DBToString(Reader!sPrimaryVendorItemDesc)
                VendorProduct.SKU = DBToString(Reader!sPrimaryVenItemCode)
                VendorProduct.SalePiecesPerUnit = DBToLong(Reader!iPrimaryVendorCaseQty)

                ' Unit names are trimmed and upper-cased before matching, so " each " gives
                ' Unit_Each, while a blank or unlisted name falls to Unit_Case.
                Select Case DBToString(Reader!sPrimaryVendorUnitName).Trim.ToUpper
                    Case "CASE"
                        VendorProduct.PurchaseUnit = ProductUnits.ProductUnitTypes.Unit_Case
                    Case "EA", "EACH"
                        VendorProduct.PurchaseUnit = ProductUnits.ProductUnitTypes.Unit_Each
                    Case "BOX"
                        VendorProduct.PurchaseUnit = ProductUnits.ProductUnitTypes.Unit_Box
                    Case "PACK"
                        VendorProduct.PurchaseUnit = ProductUnits.ProductUnitTypes.Unit_Pack
                    Case "BAG"
                        VendorProduct.PurchaseUnit = ProductUnits.ProductUnitTypes.Unit_Bag
                    Case "DOZEN"
                        VendorProduct.PurchaseUnit = ProductUnits.ProductUnitTypes.Unit_Dozen
                    Case "CARD"
                        VendorProduct.PurchaseUnit = ProductUnits.ProductUnitTypes.Unit_Card
                    Case Else
                        VendorProduct.PurchaseUnit = ProductUnits.ProductUnitTypes.Unit_Case
                End Select

                VendorProduct.DBNew(Nothing)
            End If

            ' The secondary link follows the same rule as the primary: it needs a positive source
            ' ID that was mapped by OpenTCVendors.
            If DBToLong(Reader!iSecVendorID) > 0 AndAlso VendorIDMap.ContainsKey(Reader!iSecVendorID) Then
                VendorGuid = VendorIDMap(Reader!iSecVendorID)

                ' A secondary vendor equal to the primary is skipped. Vendor2ID then stays unset
                ' and no second VendorProduct is made for the same vendor.
                If VendorGuid <> PrimaryVendorID Then
                    IProduct.Vendor2ID = VendorGuid

                    Vendor = Vendors.Find(VendorGuid)
                    VendorProduct = VendorProducts.NewVendorProduct
                    VendorProduct.EntityID = Vendor.EntityID
                    VendorProduct.ProductID = Product.ProductID
                    VendorProduct.PurchaseName = DBToString(Reader!sSecVendorItemDesc)
                    VendorProduct.SKU = DBToString(Reader!sSecVenItemCode)
                    VendorProduct.SalePiecesPerUnit = DBToLong(Reader!iSecVenCaseQty)


                    Select Case DBToString(Reader!sSecVendorUnitName).Trim.ToUpper
                        Case "CASE"
                            VendorProduct.PurchaseUnit = ProductUnits.ProductUnitTypes.Unit_Case
                        Case "EA", "EACH"
                            VendorProduct.PurchaseUnit = ProductUnits.ProductUnitTypes.Unit_Each
                        Case "BOX"
                            VendorProduct.PurchaseUnit = ProductUnits.ProductUnitTypes.Unit_Box
                        Case "PACK"
                            VendorProduct.PurchaseUnit = ProductUnits.ProductUnitTypes.Unit_Pack
                        Case "BAG"
                            VendorProduct.PurchaseUnit = ProductUnits.ProductUnitTypes.Unit_Bag
                        Case "DOZEN"
                            VendorProduct.PurchaseUnit = ProductUnits.ProductUnitTypes.Unit_Dozen
                        Case "CARD"
                            VendorProduct.PurchaseUnit = ProductUnits.ProductUnitTypes.Unit_Card
                        Case Else
                            VendorProduct.PurchaseUnit = ProductUnits.ProductUnitTypes.Unit_Case
                    End Select

                    VendorProduct.DBNew(Nothing)
                End If
            End If

            ' The second save stores the Vendor1ID and Vendor2ID set above.
            IProduct.DBUpdate(Nothing)

        End While

        Reader.Close()



    End Function

    Private Function OpenTCSiteCustomers(ByVal TCDatabase As Database)
        Dim Reader As IDataReader
        Dim Entity As FinancialEntity = Nothing

        Dim Entities As New FinancialEntityList
        Dim CustomerDetails As New CustomerDetailList
        Dim cusdetail As CustomerDetail = Nothing

        Dim contact As Contact = Nothing
        Dim ContactList As New ContactList
        Dim PriceLists As New PriceListList

        Reader = TCDatabase.GetReader("SELECT Facilities.* FROM Facilities")

        ' Each facility row becomes a customer-site entity with its own manual-markup price list,
        ' a customer detail and a primary contact.
        While Reader.Read = True
            Entity = Entities.NewEntity
            cusdetail = CustomerDetails.NewCustomerDetail

            Entity.Name = DBToString(Reader("sName"))
            Entity.EntityGroup = FinancialEntity.EntityGroupEnum.CustomerSite
            Entity.Comment = DBToString(Reader("sNotes"))

            Entity.OpenEntity(GlobalSettings.Database, 0, Transaction.AddTypeEnum.Cash, "IMPORT", False, Now, Now, "", 0, 0, False)

            'Named price list
            Dim PriceList As PriceList = PriceLists.NewPriceList
            ' The list name is the entity's display name plus " Pricing", so a site displayed as
            ' North gets "North Pricing".
            PriceList.Name = Entity.DisplayName & " Pricing"
            PriceList.MarkupMethod = PriceList.MarkupMethodEnum.Manual
            PriceList.DBNew(Nothing)

            'Pricelist cross-reference..
            If PricelistIDMap.ContainsKey(Reader!iFacilityID) = False Then
                PricelistIDMap.Add(Reader!iFacilityID, PriceList.PriceListID)
            End If

            cusdetail.Code = DBToString(Reader!sCode)
            cusdetail.EntityID = Entity.EntityID
            ' Both order formats are set to TCFormat, and the tax rate is copied from fTaxRate
            ' unscaled.
            cusdetail.ExportFormat = TFOrderIO.OrderFormatEnum.TCFormat
            cusdetail.ImportFormat = TFOrderIO.OrderFormatEnum.TCFormat
            cusdetail.TaxRatePercent = DBToDouble(Reader!fTaxRate)
            cusdetail.PriceListID = PriceList.PriceListID
            cusdetail.DBNew(Nothing)

            'transfer over the facility cross-reference for later use..
            If CustomerIDMap.ContainsKey(Reader!iFacilityID) = False Then
                ' CustomerIDMap goes from source facility to new entity. FacilityIDMap, added
                ' next, goes back, and OpenTCPricing uses it to find each site's source rows.
                CustomerIDMap.Add(Reader!iFacilityID, Entity.EntityID)
            End If

            If FacilityIDMap.ContainsKey(Entity.EntityID) = False Then
                FacilityIDMap.Add(Entity.EntityID, Reader!iFacilityID)
            End If

            contact = ContactList.NewContact
            contact.FirstName = DBToString(Reader!sContact)
            contact.Title = DBToString(Reader!sContactTitle)
            contact.BusinessCity = DBToString(Reader!sCity)
            contact.BusinessStreet = DBToString(Reader!sAddress)
            contact.BusinessState = DBToString(Reader!sState)
            contact.BusinessZIP = DBToString(Reader!sZIP)
            contact.BusinessPhone = DBToString(Reader!sPhone)
            contact.BusinessFax = DBToString(Reader!sFax)
            contact.Type = Contact.ContactType.Primary
            contact.EntityID = Entity.EntityID
            contact.DBNew(Nothing)

        End While

        Reader.Close()

    End Function

    Private Function OpenTCPricing(ByVal TCDatabase As Database)
        Dim Reader As IDataReader
        Dim Price As ProductPrice
        Dim Prices As New ProductPriceList
        Dim PriceLists As New PriceListList
        Dim PriceList As PriceList
        Dim ProductID As Integer

        Dim Entity As FinancialEntity
        Dim Entities As New FinancialEntityList

        ' Every customer-site entity is visited, including any that existed before this import.
        ' One with no FacilityIDMap entry gives CLng of Nothing, which is 0, so it queries
        ' facility 0.
        Entities.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.CustomerSite)

        For Each Entity In Entities
            'Get related pricelist
            PriceList = Entity.GetPricelist

            'Open all prices..
            Prices.DBFind(ProductPriceList.DBFindEnum.ByPriceListID, PriceList.PriceListID)

            'Assign new prices
            Reader = TCDatabase.GetReader("SELECT FacilityPricelist.* FROM FacilityPricelist WHERE iFacilityID = " & CLng(FacilityIDMap(Entity.EntityID)))
            While Reader.Read = True
                'Get the product 
                ProductID = ProductIDMap(Reader!iProdID)
                Price = Prices.Find(ProductPriceList.FindEnum.ByProductID, ProductID)

                'Assign the price
                Price.SitePrice = (DBToDouble(Reader!cPrice) * 100)
                Price.ResidentPrice = (DBToDouble(Reader!cInmatePrice) * 100)

                'Assign the tax
                If DBToLong(Reader!bTaxableItem) = 0 Then
                    Price.IsTaxable = False
                    Price.WebTaxable = False
                Else
                    Price.IsTaxable = True
                    Price.WebTaxable = True
                End If

                'Disable the items with price -1
                If Price.SitePrice < 0 Or Price.ResidentPrice < 0 Then
                    Price.IsActive = False
                End If

                Price.DBUpdate(Nothing)
            End While
            Reader.Close()
        Next

    End Function

    Private Function TransferInitialStock(ByVal TCDatabase As Database)
        Dim Reader As IDataReader
        Dim Product As Product
        Dim Products As New ProductList
        Dim ProductID As Integer
        Dim InventoryDetails As New InventoryDetailList
        Dim InventoryDetail As InventoryDetail
        Dim LastReceived As Integer

        'Open the products on a per-product basis
        'Why? Because we're injecting pricing and inventory data using the same product
        Products.DBFind(True, ProductList.DBFindEnum.AllProducts, 0)

        'Get initial receive pricing from the Adjustment audit trail

        Reader = TCDatabase.GetReader("SELECT Products.* FROM Products WHERE iOnHand <> 0")
        ' The query returns rows with nonzero on-hand, but only positive ones become receipt
        ' lines; negative on-hand rows are skipped.
        While Reader.Read
            If DBToLong(Reader!iOnHand) > 0 Then
                'Assign the product
                ProductID = ProductIDMap(Reader!iProdID)
                Product = Products.Find(ProductList.FindEnum.ByProductID, ProductID)

                InventoryDetail = InventoryDetails.NewInventoryDetail
                ' Each line receives UnitsReceived single pieces dated now. Its cost is filled in
                ' the second pass.
                InventoryDetail.DateReceived = Now
                InventoryDetail.DateOrdered = Now
                InventoryDetail.ProductID = Product.ProductID
                InventoryDetail.ProductOrderCode = Product.OrderCode
                InventoryDetail.SalePiecesPerUnit = 1
                InventoryDetail.UnitsReceived = DBToLong(Reader!iOnHand)

            End If
        End While
        Reader.Close()
        ' The second pass runs after the Products reader is closed. For each line, the newest
        ' positive-quantity adjustment for the same source product supplies the unit cost.
        For Each InventoryDetail In InventoryDetails
            'new booking
            Reader = TCDatabase.GetReader("select top 1 InventoryAdjHistory.*  FROM InventoryAdjHistory WHERE iQuantity > 0 AND iProdID = " & CLng(iProdIDMap(InventoryDetail.ProductID.ToString)) & " ORDER BY tDate DESC")
            Try
                If Reader.Read() Then
                    ' fCostPer is scaled by 100, stored as an Integer, and then multiplied by the
                    ' units, e.g. 2.25 gives 225 and 10 units give 2250. With no history row, the
                    ' total is left unset.
                    LastReceived = (CDbl(Reader!fCostPer) * 100)
                    InventoryDetail.UnitRcvTotalAmount = (LastReceived * InventoryDetail.UnitsReceived)
                End If
            Finally
                ' Each reader is closed even if reading the cost throws, before the next query
                ' opens another.
                Reader.Close()
            End Try
        Next
        ' All lines post together as one inventory receipt into the first inventory location. With
        ' no lines, only a message is shown.
        If InventoryDetails.Count > 0 Then
            InventoryDetails.InventoryAdjustment(Transaction.InventoryAdjustType.InventoryReceipt, GlobalSettings.Database, Nothing, GlobalSettings.InventoryLocations(0), 1, "Initial Inventory Import", Now, Now, "", 0, 0)
        Else
            MsgBox("There are no changes to save.")
        End If
    End Function

End Class
