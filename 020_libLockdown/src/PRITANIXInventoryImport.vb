' Imports a comma-separated file line by line, treating each line either as a product definition
' or as a stock count depending on how many fields it has. Product lines create or update a
' product and rewrite its price rows. They also link the product to restriction limits for its
' restriction class, its opposite gender and its purchase period, and assign a group code from its
' item class. Stock lines for known products add a receipt detail to the shared InventoryDetails
' list and may set the reorder quantity. After every line has been processed, AfterImport posts
' the collected details as one inventory receipt adjustment.
Imports libLockdown.clDB
Imports clDatabase

Public Class PRITANIXInventoryImport
    Inherits TFFileFromString


    ''' <summary>
    ''' Shared between ProcessImportLine, which appends one receipt detail per qualifying stock
    ''' line, and AfterImport, which posts them all at once; it is a field so the details survive
    ''' from line to line.
    ''' </summary>
    Private InventoryDetails As New InventoryDetailList

#Region " Structures"
    ''' <summary>
    ''' Holds one parsed stock line; AvgCost is kept in hundredths, so "2.50" becomes 250.
    ''' </summary>
    Private Structure InventoryImportLine
        Dim Warehouse As String
        Dim InventoryID As Integer
        Dim Description As String
        Dim WarehouseLocation As String
        Dim RestockLevel As Integer
        Dim ReorderAmount As Integer
        Dim QtyOnHand As Integer
        Dim AvgCost As Integer
        Dim OnHandCost As Integer
    End Structure

    'Warehouse/Location,Item#,Description,Unit UIP,Re-Stock Level ,Re-Order Amount,Qty On Hand,Avg cost ,On-hand cost


    Private Structure ProductImportLine
        Dim InventoryID As Integer
        Dim Description As String
        ''' <summary>
        ''' Price in hundredths of the CSV value, e.g. "1.25" becomes 125; the same value goes to
        ''' the product and to every price row.
        ''' </summary>
        Dim InmatePrice As Long
        Dim ShelfLife As Integer
        Dim ItemClass As String
        Dim Status As Boolean
        Dim RestrictionClasses As String
        Dim Gender As String
        Dim PurchasePeriod As String
        ''' <summary>
        ''' Stays 0 when the line has no eleventh field or that field is blank.
        ''' </summary>
        Dim PeriodQty As Integer
    End Structure

#End Region
#Region " Enums"
    ''' <summary>
    ''' Zero-based column positions used to index a split stock line; they follow the header text
    ''' shown above.
    ''' </summary>
    Public Enum InventoryItem
        Warehouse = 0
        InventoryID = 1
        Description = 2
        WarehouseLocation = 3
        RestockLevel = 4
        ReorderAmount = 5
        QtyOnHand = 6
        AvgCost = 7
        OnhandCost = 8
    End Enum

    ''' <summary>
    ''' Zero-based column positions for product lines; PeriodQty is index 10, so an eleventh column
    ''' is optional.
    ''' </summary>
    Public Enum Product
        InventoryID = 0
        Description = 1
        InmatePrice = 2
        ShelfLife = 3
        ItemClass = 4
        Status = 5
        RestrictionClass = 6
        Gender = 7
        PurchasePeriod = 8
        Period = 9
        PeriodQty = 10
    End Enum

#End Region

    Protected Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String

        Dim db As Database = GlobalSettings.Database

        ' The number of fields this split produces, not a header or type column, decides how the
        ' line is read.
        Dim sFields() As String = Line.Split(","c)

        ' Lines with 10 or more fields are product lines, all others stock lines. Product
        ' parsing reads index 10 only when that field is present.
        If sFields.Length > 9 Then

            Dim il As ProductImportLine = ParseProductImportLine(sFields, LineNumber)

            Dim ProdList As New ProductList
            Dim prod As New libLockdown.Product
            Dim PriceList As New ProductPriceList
            Dim Rlist As New RestrictionList
            Dim rLimitList As New RestrictionLimitList
            Dim rp As RestrictionLimit

            ' Looks up an existing product by order code, so rerunning the file updates the
            ' matched product instead of creating another.
            ProdList.DBFind(True, ProductList.DBFindEnum.ByOrderCode, il.InventoryID)

            If ProdList.Count > 0 Then
                prod = ProdList.Item(0)

            Else
                prod = ProdList.NewProduct
            End If

            prod.OrderCode = il.InventoryID
            prod.IsActive = il.Status
            prod.ShortDescription = il.Description
            prod.SalePrice = il.InmatePrice

            ' The product is saved before the price and restriction steps because they look up
            ' rows by prod.ProductID.
            If prod.IsNew Then
                prod.DBNew()
            Else
                prod.DBUpdate()
            End If

            PriceList.DBFind(ProductPriceList.DBFindEnum.ByProductID, prod.ProductID)

            ' Each price row gets the same resident and site price; a row is active only for a
            ' positive price, so a price of "0" deactivates every row for the product.
            For Each ppi As ProductPrice In PriceList
                ppi.ResidentPrice = il.InmatePrice
                ppi.SitePrice = il.InmatePrice

                If il.InmatePrice > 0 Then
                    ppi.IsActive = True
                Else
                    ppi.IsActive = False
                End If

                ppi.IsTaxable = False
                ppi.DBUpdate()
            Next

            'restriction classes
            If il.RestrictionClasses.Trim.Length > 0 Then

                ' The whole RestrictionClasses text is matched as one restriction name; a name
                ' with no match throws and fails the line.
                Rlist.dbfind(RestrictionList.DBFindEnum.ByName, il.RestrictionClasses)

                If Rlist.Count > 0 Then
                    Dim found As Boolean = False


                    rLimitList.DBFind(RestrictionLimitList.DBFindEnum.ByRestrictionID, Rlist.Item(0).RestrictionID)


                    ' rp is declared outside the loop, so after Exit For it still refers to this
                    ' product's existing limit; when nothing matches, the block below replaces it
                    ' with a new limit.
                    For Each rp In rLimitList
                        If rp.ProductID = prod.ProductID Then
                            found = True
                            Exit For
                        End If
                    Next

                    If found = False Then

                        rp = rLimitList.NewRestrictionLimit
                        rp.RestrictionID = Rlist.Item(0).RestrictionID
                    End If

                    'Check the corresponding restriction profile

                    rp.QtySingle = 0
                    rp.ProductID = prod.ProductID

                    ' IsNew separates a limit created above, which is inserted, from an existing
                    ' one, which is updated; QtySingle is reset to 0 either way.
                    If rp.IsNew Then
                        rp.DBNew()

                    Else
                        rp.DBUpdate()

                    End If

                Else
                    Throw New Exception("Restriction " & il.RestrictionClasses & " not found!")
                End If

            End If

            'gender
            If il.Gender.Trim.Length > 0 Then

                Dim oppGender As String = ""
                ' The product is linked to the opposite gender's restriction: "male" in any letter
                ' case selects FEMALE, and any other non-blank text selects MALE.
                If il.Gender.ToUpper = "MALE" Then
                    oppGender = "FEMALE"

                Else
                    oppGender = "MALE"

                End If


                ' Same find-or-create pattern as the restriction class block, applied to the
                ' restriction named by oppGender.
                Rlist.dbfind(RestrictionList.DBFindEnum.ByName, oppGender)

                If Rlist.Count > 0 Then
                    Dim found As Boolean = False


                    rLimitList.DBFind(RestrictionLimitList.DBFindEnum.ByRestrictionID, Rlist.Item(0).RestrictionID)


                    For Each rp In rLimitList
                        If rp.ProductID = prod.ProductID Then
                            found = True
                            Exit For
                        End If
                    Next

                    If found = False Then

                        rp = rLimitList.NewRestrictionLimit
                        rp.RestrictionID = Rlist.Item(0).RestrictionID
                    End If

                    'Check the corresponding restriction profile

                    rp.QtySingle = 0
                    rp.ProductID = prod.ProductID

                    If rp.IsNew Then
                        rp.DBNew()

                    Else
                        rp.DBUpdate()

                    End If

                Else
                    ' The message shows the gender text from the file, not the restriction name
                    ' that was searched.
                    Throw New Exception("Restriction " & il.Gender & " not found!")
                End If
            End If


            'period
            If il.PurchasePeriod.Trim.Length > 0 Then

                Rlist.dbfind(RestrictionList.DBFindEnum.ByName, il.PurchasePeriod)

                If Rlist.Count > 0 Then
                    Dim found As Boolean = False


                    rLimitList.DBFind(RestrictionLimitList.DBFindEnum.ByRestrictionID, Rlist.Item(0).RestrictionID)


                    For Each rp In rLimitList
                        If rp.ProductID = prod.ProductID Then
                            found = True
                            Exit For
                        End If
                    Next

                    If found = False Then

                        rp = rLimitList.NewRestrictionLimit
                        rp.RestrictionID = Rlist.Item(0).RestrictionID
                    End If

                    'Check the corresponding restriction profile


                    rp.ProductID = prod.ProductID
                    ' QtyPeriod takes the file's quantity, which is 0 when that column was missing
                    ' or blank; Period is always set to 1.
                    rp.QtyPeriod = il.PeriodQty
                    rp.Period = 1
                    If rp.IsNew Then
                        rp.DBNew()

                    Else
                        rp.DBUpdate()

                    End If

                Else
                    Throw New Exception("Restriction " & il.PurchasePeriod & " not found!")
                End If

            End If

            'item class
            If il.ItemClass.Trim.Length > 0 Then

                ' Matching ignores case, and several classes share a code, e.g. CONSUMABLE, GROC
                ' and SNACKS all map to "7"; an unknown class throws.
                Select Case il.ItemClass.ToUpper
                    Case "CANDY"
                        prod.AssignGroupCode("5")
                    Case "CLOTHING"
                        prod.AssignGroupCode("1")
                    Case "CONSUMABLE"
                        prod.AssignGroupCode("7")
                    Case "COSMETICS"
                        prod.AssignGroupCode("3")
                    Case "DRINK"
                        prod.AssignGroupCode("6")
                    Case "ELECTRONICS"
                        prod.AssignGroupCode("9")
                    Case "GENMER"
                        prod.AssignGroupCode("4")
                    Case "GROC"
                        prod.AssignGroupCode("7")
                    Case "HYGIENE"
                        prod.AssignGroupCode("2")
                    Case "SNACKS"
                        prod.AssignGroupCode("7")
                    Case "STATIONARY"
                        prod.AssignGroupCode("9")
                    Case "SUNDRIES"
                        prod.AssignGroupCode("4")
                    Case "TOILETRIES"
                        prod.AssignGroupCode("2")
                    Case Else
                        Throw New Exception("Invalid item class:  " & il.ItemClass)
                End Select

            End If

            ' Saves the product once more after the group code step; this runs even when ItemClass
            ' was blank.
            prod.DBUpdate()

        Else
            'Inventory Import
            Dim inv As InventoryImportLine = ParseInventoryImportLine(sFields, LineNumber)

            Dim detail As InventoryDetail
            Dim ProdList As New ProductList

            ' Stock lines find products by order code, the same key that product lines write from
            ' InventoryID.
            ProdList.DBFind(True, ProductList.DBFindEnum.ByOrderCode, inv.InventoryID)

            ' Only a matched product with a positive quantity yields a receipt; the detail is only
            ' collected here and is posted in AfterImport.
            If ProdList.Count > 0 AndAlso inv.QtyOnHand > 0 Then

                detail = InventoryDetails.NewInventoryDetail
                detail.Type = InventoryDetail.InventoryDetailType.InventoryReceipt
                detail.ProductID = ProdList.Item(0).ProductID
                detail.ProductOrderCode = ProdList.Item(0).OrderCode
                detail.DateOrdered = modMisc.DateNow
                detail.DateReceived = modMisc.DateNow
                detail.UnitsReceived = inv.QtyOnHand
                ' The total is in hundredths: 12 units at an average cost of "2.50" give 12 × 250
                ' = 3000.
                detail.UnitRcvTotalAmount = inv.QtyOnHand * inv.AvgCost

                Dim ipl As New InventoryProductList

                'set the reorder qty
                If inv.RestockLevel > 0 Then
                    ' The restock level column becomes QtyReorder on the first inventory product
                    ' row found for the product.
                    ipl.DBFind(True, InventoryProductList.DBFindEnum.ByProductID, ProdList.Item(0).ProductID)
                    Dim invProd As InventoryProduct = ipl.Item(0)
                    invProd.QtyReorder = inv.RestockLevel
                    invProd.DBUpdate()
                End If

            Else
                ' Reached when no product matches or the quantity is zero or less; a zero quantity
                ' is skipped without error, and any other quantity throws.
                If inv.QtyOnHand <> 0 Then
                    Throw New Exception("Product not found!")
                End If

            End If

        End If

    End Function

    'convert a CSV record into an InventoryImportLine
    Private Function ParseInventoryImportLine(ByVal sFields() As String, ByVal LineNumber As Integer) As InventoryImportLine

        Dim il As New InventoryImportLine
        With il

            ' Implicit String-to-Integer conversion throws on blank or non-numeric text, so these
            ' columns must hold numbers; Warehouse, WarehouseLocation and OnHandCost are not
            ' filled.
            .InventoryID = sFields(InventoryItem.InventoryID)
            .Description = sFields(InventoryItem.Description)

            .RestockLevel = sFields(InventoryItem.RestockLevel)
            .ReorderAmount = sFields(InventoryItem.ReorderAmount)

            ' Blank quantity and cost columns become 0 instead of failing conversion.
            If sFields(InventoryItem.QtyOnHand).Trim.Length > 0 Then
                .QtyOnHand = sFields(InventoryItem.QtyOnHand)
            Else
                .QtyOnHand = 0
            End If

            If sFields(InventoryItem.AvgCost).Trim.Length > 0 Then
                ' Converted to hundredths and stored as Integer, so "2.50" becomes 250.
                .AvgCost = CDbl(sFields(InventoryItem.AvgCost)) * 100
            Else
                .AvgCost = 0
            End If

        End With

        Return il

    End Function

    'convert a CSV record into an ProductImportline

    Private Function ParseProductImportLine(ByVal sFields() As String, ByVal LineNumber As Integer) As ProductImportLine

        Dim il As New ProductImportLine
        With il

            ' InventoryID, ShelfLife and the price need numeric text; a blank or non-numeric value
            ' throws during conversion.
            .InventoryID = sFields(Product.InventoryID)
            .Description = sFields(Product.Description)

            .Gender = sFields(Product.Gender)
            .InmatePrice = CDbl(sFields(Product.InmatePrice)) * 100

            .ShelfLife = sFields(Product.ShelfLife)
            .ItemClass = sFields(Product.ItemClass)

            ' The comparison is exact and case-sensitive: only "ACTIVE" sets Status, while
            ' "Active" or a blank leaves the product inactive.
            If sFields(Product.Status) = "ACTIVE" Then
                .Status = True
            Else
                .Status = False
            End If

            .RestrictionClasses = sFields(Product.RestrictionClass)
            .PurchasePeriod = sFields(Product.PurchasePeriod)

            ' The length check keeps index 10 from being read on a ten-field line.
            If sFields.Length > Product.PeriodQty AndAlso sFields(Product.PeriodQty).Trim.Length > 0 Then

                .PeriodQty = CInt(sFields(Product.PeriodQty))

            End If


        End With

        Return il

    End Function

    Protected Overrides Function AfterImport() As String

        ' Nothing is posted when no stock line produced a receipt.
        If InventoryDetails.Count > 0 Then

            ' All collected details go into one receipt adjustment at the first inventory
            ' location, numbered one past the last adjustment number in the user options.
            InventoryDetails.InventoryAdjustment(Transaction.InventoryAdjustType.InventoryReceipt, GlobalSettings.Database, Nothing, GlobalSettings.InventoryLocations.Item(0), GlobalSettings.UserOptions.InvAdjustNumberLast("") + 1, "Initial Inventory Import", modMisc.DateNow, modMisc.DateNow, "", 0, 0)
        End If

    End Function

    Protected Overrides Function BeforeImport() As String


    End Function
End Class
