' Imports preorders and product prices from text files into database records. The preorder
' importer reads fixed-width lines and creates or updates unposted preorders. The two price
' importers read semicolon- or pipe-delimited lines and create or update prices within one price
' list. For the price importers, PriceList must be set before BeforeImport runs, because
' BeforeImport caches that list's existing prices and ProcessImportLine searches that cache.
' AfterImport then raises ImportComplete.
Imports libLockdown.Product
Imports libLockdown.Globals
''' <summary>
''' Each line has a 10-character resident ID, a 4-character product order code and a quantity of up
''' to 2 characters, and it sets the quantity on the matching preorder.
''' </summary>
Public Class TFPreorderIO  'Fixed length fields
    Inherits TFFileIOBase

    Private _SaleEntity As FinancialEntity
    Private _Inventory As FinancialEntity
    Private _InvProducts As New InventoryProductList
    Private _PreorderList As New PreorderList
    Private _ProductList As New ProductList
    Private _EntityList As New FinancialEntityList
    ''' <summary>
    ''' Holds the entity resolved for the previous line, so consecutive lines with the same ID skip
    ''' the database lookup. It is reset to Nothing when an ID is not found, which forces a fresh
    ''' lookup on the next line.
    ''' </summary>
    Private _Entity As New FinancialEntity
    Private _ID As String
    Private _ProductCode As String
    Private _Qty As String

    ''' <summary>
    ''' These offsets match the Substring calls in ProcessImportLine, e.g. "0000123456" + "0042" +
    ''' "03" gives ID 0000123456, product 0042 and quantity 03.
    ''' </summary>
    Public Enum TFPreorderIOFormat
        ID_START = 0
        ID_LENGTH = 10
        PRODUCTCODE_START = 10
        PRODUCTCODE_LENGTH = 4
        QTY_START = 14
        QTY_LENGTH = 2
    End Enum

    ''' <summary>
    ''' Loads the lookup lists once per instance: active products, unposted preorders, and the
    ''' default sale entity. FF(0) requires the default sale entity ID to match at least one record.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        _ProductList.DBFind(True, ProductList.DBFindEnum.AllActiveProducts, 0)
        _PreorderList.DBFind(True, PreorderList.DBFindEnum.AllUnposted, 0)

        Dim FF As New FinancialEntityList
        FF.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, GlobalSettings.UserOptions.DefaultSaleEntityID(""))
        _SaleEntity = FF(0)
    End Sub

    Protected Overrides Function ExportContents() As String
        Return ""
    End Function

    Public Property SaleEntity As FinancialEntity
        Get
            Return _SaleEntity
        End Get
        Set(value As FinancialEntity)
            _SaleEntity = value
        End Set
    End Property

    Public Property Inventory As libLockdown.FinancialEntity
        Get
            Return _Inventory
        End Get
        Set(value As libLockdown.FinancialEntity)
            _Inventory = value
            ' Reloads the inventory products for the new inventory. ProcessImportLine passes a
            ' product from this list to SetQuantity, so Inventory should be set before importing.
            _InvProducts.DBFind(True, InventoryProductList.DBFindEnum.ByInventoryID, _Inventory.EntityID)
        End Set
    End Property

    ''' <summary>
    ''' Builds a sample fixed-width line. The resident list is held in a Static local, so it is
    ''' loaded once and reused on later calls. The quantity field is the line number padded to two
    ''' characters.
    ''' </summary>
    Protected Overrides Function ExportTestLine(LineNumber As Long) As String
        Static mvarFF As FinancialEntityList
        Dim L As String
        Dim ProductValue As Long
        If mvarFF Is Nothing Then
            mvarFF = New FinancialEntityList
            mvarFF.DBFind(True, FinancialEntityList.DBFindEnum.ActiveGroup, FinancialEntity.EntityGroupEnum.Resident)
        End If
        Dim ProductCount As Long = GlobalSettings.SiteProducts.Count
        Dim R As System.Random
        Dim TT As Long

        R = New Random(CInt(LineNumber))
        ProductValue = R.Next(0, CInt(ProductCount))

        Dim P As Product = GlobalSettings.SiteProducts(ProductValue)

        ' With no active residents, the line number itself fills the 10-character ID field.
        If mvarFF.Count > 0 Then
            TT = R.Next(0, mvarFF.Count)

            L = mvarFF(TT).ResidentIDString.PadRight(10)
        Else
            L = LineNumber.ToString.PadRight(10)
        End If
        L &= P.OrderCode.ToString.PadRight(4)

        L &= LineNumber.ToString.PadRight(2)
        Return L
    End Function

    Protected Overrides Function ProcessImportLine(Line As String, LineNumber As Integer) As String
        Dim R As SetQuantityResponse
        Dim I As InventoryProduct

        ' Blank lines pass this check, while non-blank lines under 14 characters are rejected. A
        ' 14-character line passes but yields an empty quantity, which then fails the numeric
        ' check below.
        If (Line.Trim.Length > 0) And (Line.Length < 14) Then
            Throw New Exception("Line " & LineNumber.ToString & " is too short to contain required information.  Please update manually and try again.")
        End If

        _ID = Line.Substring(0, 10)
        _ProductCode = Line.Substring(10, 4)
        ' The quantity is two characters at offset 14, or whatever remains on a 15-character line;
        ' characters past 16 are ignored.
        If Line.Length >= 16 Then
            _Qty = Line.Substring(14, 2)
        Else
            _Qty = Line.Substring(14, Line.Length - 14)
        End If

        If Not IsNumeric(_ProductCode.Trim) Then
            Throw New Exception("Line " & LineNumber.ToString & " has a non-numeric product code.")
        End If
        If Not IsNumeric(_Qty.Trim) Then
            Throw New Exception("Line " & LineNumber.ToString & " has a non-numeric quantity.")
        End If

        ' The comparison uses the untrimmed ID, so trailing padding must match ResidentIDString
        ' for the cached entity to be reused.
        If _Entity Is Nothing OrElse _Entity.ResidentIDString <> _ID Then
            _EntityList.DBFind(True, libLockdown.FinancialEntityList.DBFindEnum.ResidentIDString, _ID.Trim)
            If (_EntityList.Count < 1) OrElse (Not _EntityList(0).IsActive) Then
                ' The second attempt left-pads the trimmed ID with zeros to 7 characters, e.g.
                ' "1234" becomes "0001234". An inactive first match counts as not found.
                _EntityList.DBFind(True, libLockdown.FinancialEntityList.DBFindEnum.ResidentIDString, _ID.Trim.PadLeft(7, "0"c))
                If (_EntityList.Count < 1) OrElse (Not _EntityList(0).IsActive) Then
                    _Entity = Nothing
                    ' Unknown IDs and products are returned as message text instead of thrown, so
                    ' the message goes back to the caller as this line's result.
                    Return "ID " & _ID & " NOT FOUND." & vbCrLf
                Else
                    _Entity = _EntityList(0)
                End If
            Else
                _Entity = _EntityList(0)
            End If
        End If

        Dim P As Product = _ProductList.Find(ProductList.FindEnum.ByOrderCode, _ProductCode.Trim)

        If P Is Nothing Then
            Return "PRODUCT " & _ProductCode & " NOT FOUND." & vbCrLf
        End If

        ' Searches the unposted preorders loaded in the constructor. A preorder created here comes
        ' from NewPreorder and is attributed to the onsite customer and the current sale entity.
        Dim Preord As Preorder = _PreorderList.Find(_Entity.EntityID, P.ProductID)

        If Preord Is Nothing Then
            Preord = _PreorderList.NewPreorder
            Preord.OrderEntityID = _Entity.EntityID
            Preord.SaleEntityID = _SaleEntity.EntityID
            Preord.ProductID = P.ProductID
            Preord.CustomerSiteID = GlobalSettings.OnsiteCustomer.EntityID
        End If

        Preord.CheckRestrictions = False

        I = _InvProducts.Find(InventoryProductList.FindEnum.ByProductID, P.ProductID)
        R = Preord.SetQuantity(_Entity, _Qty, Nothing, I)

        ' IsNew chooses between inserting the preorder and updating the existing record.
        If Preord.IsNew Then
            Preord.DBNew(Nothing)
        Else
            Preord.DBUpdate(Nothing)
        End If
    End Function

End Class

Public Class TFPriceListIO
    Inherits TFFileFromString

    Private _Prices As ProductPriceList
    Private _PriceList As PriceList

    ''' <summary>
    ''' These are column indexes into the split line, e.g. T(3) is the sale price that becomes
    ''' ResidentPrice.
    ''' </summary>
    Public Enum TFPriceListIOFormat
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
        TAXRATE2 = 15
        TAXRATE3 = 16
        TAXRATE4 = 17
    End Enum

    ''' <summary>
    ''' ResidentPrice stays a String so that a non-numeric sale price can deactivate the price
    ''' instead of failing conversion.
    ''' </summary>
    Private Structure ImportLine
        Public OrderCode As String
        Public GroupCode As Int32
        Public SitePrice As Int32
        Public ResidentPrice As String
        Public TaxRate As Double
        Public ExemptAmount As Int32
        Public IsIndigent As Boolean
        Public IsActive As Boolean
        Public TaxRate2 As Double
        Public TaxRate3 As Double
        Public TaxRate4 As Double
    End Structure

    Public Sub new()
        MyBase.new
    End Sub

    Public Property PriceList As PriceList
        Get
            Return _PriceList
        End Get
        Set(value As PriceList)
            _PriceList = value
        End Set
    End Property

    Protected Overrides Function ProcessImportLine(Line As String, LineNumber As Integer) As String
        Dim I As ImportLine
        Dim P As Product
        Dim PP As ProductPrice

        If LineNumber = 1 Then 'Skip headings line
            Exit Function
        End If

        I = ParseTFProductPriceLine(Line, LineNumber)
        P = GlobalSettings.AllProducts.Find(ProductList.FindEnum.ByOrderCode, I.OrderCode)

        ' Inactive rows are skipped entirely: no existing price is changed, and an unknown order
        ' code is not reported.
        If I.IsActive Then
            If Not P Is Nothing Then
                ' _Prices is the cache filled by BeforeImport; a product without a cached price
                ' gets a new ProductPrice.
                PP = _Prices.Find(ProductPriceList.FindEnum.ByProductID, P.ProductID)
                If PP Is Nothing Then
                    PP = New ProductPrice
                End If
                ' A non-numeric sale price such as "N/A" zeroes both prices and deactivates the
                ' entry. A numeric one is assigned from the string through implicit conversion.
                If IsNumeric(I.ResidentPrice) = False Then
                    PP.ResidentPrice = 0
                    PP.SitePrice = 0
                    PP.IsActive = False
                Else
                    PP.ResidentPrice = I.ResidentPrice
                    PP.SitePrice = I.SitePrice
                    PP.IsActive = True
                End If

                PP.PriceListID = _PriceList.PriceListID
                PP.ProductID = P.ProductID
                PP.IsIndigent = I.IsIndigent
                ' Each taxable flag is true only for a positive rate, e.g. "0" gives False and
                ' "7.5" gives True. The register and web flags always receive the same value.
                PP.IsTaxable = I.TaxRate > 0
                PP.IsTaxable2 = I.TaxRate2 > 0
                PP.IsTaxable3 = I.TaxRate3 > 0
                PP.IsTaxable4 = I.TaxRate4 > 0
                PP.WebTaxable = I.TaxRate > 0
                PP.WebTaxable2 = I.TaxRate2 > 0
                PP.WebTaxable3 = I.TaxRate3 > 0
                PP.WebTaxable4 = I.TaxRate4 > 0
                ' The exempt amount is copied into both exemption fields.
                PP.ExemptAmount = I.ExemptAmount
                PP.TaxExemptAmount = I.ExemptAmount

                If PP.IsNew Then
                    PP.DBNew(Nothing)
                Else
                    PP.DBUpdate(Nothing)
                End If
            Else
                Throw New Exception("Product with order code " & I.OrderCode & " does not exist")
            End If
        End If

    End Function

    Private Function ParseTFProductPriceLine(Line As String, LineNumber As Integer) As ImportLine
        Dim T() As String
        Dim I As ImportLine

        ' A row with fewer than 18 fields throws on indexing. CInt, CBool and CDbl throw on text
        ' they cannot convert, and CBool accepts values such as "True", "False" or numbers, where
        ' non-zero means True.
        T = Line.Split(";"c)

        I.OrderCode = T(TFPriceListIOFormat.ORDERCODE)
        I.ResidentPrice = T(TFPriceListIOFormat.SALEPRICE)
        I.SitePrice = CInt(T(TFPriceListIOFormat.VENDORPRICE))
        I.IsIndigent = CBool(T(TFPriceListIOFormat.ISINDIGENT))
        I.GroupCode = CInt(T(TFPriceListIOFormat.GROUPCODE))
        I.TaxRate = CDbl(T(TFPriceListIOFormat.TAXRATE))
        I.ExemptAmount = CInt(T(TFPriceListIOFormat.EXEMPTAMOUNT))
        I.IsActive = CBool(T(TFPriceListIOFormat.ISACTIVE))
        I.TaxRate2 = CDbl(T(TFPriceListIOFormat.TAXRATE2))
        I.TaxRate3 = CDbl(T(TFPriceListIOFormat.TAXRATE3))
        I.TaxRate4 = CDbl(T(TFPriceListIOFormat.TAXRATE4))

        Return I
    End Function

    Protected Overrides Function BeforeImport() As String
        ' Caches all existing prices of the selected price list, so each line can update a price
        ' instead of duplicating it. It needs PriceList to be set.
        _Prices = New ProductPriceList
        _Prices.DBFind(ProductPriceList.DBFindEnum.ByPriceListID, _PriceList.PriceListID)
    End Function

    Protected Overrides Function AfterImport() As String
        ' Lets listeners react once all lines are processed, e.g. to refresh displayed prices.
        RaiseEvent ImportComplete()
    End Function

    Public Event ImportComplete()
End Class
''' <summary>
''' Reads pipe-delimited price rows that carry decimal currency amounts and stores them as whole
''' hundredths.
''' </summary>
Public Class TFPriceListIOTC  'Pipe delimited
    Inherits TFFileFromString

    Private _Prices As ProductPriceList
    Private _PriceList As PriceList

    Public Enum TFPriceListIOTCFormat
        ORDERCODE = 0
        SDESCRIPTION = 1
        VENDORPRICE = 2
        SALEPRICE = 3
        TAXRATE = 4
    End Enum

    Private Structure ImportLine
        Public OrderCode As String
        Public SitePrice As Double
        Public ResidentPrice As Double
        Public TaxRate As Double
        Public IsActive As Boolean
    End Structure

    Public Sub new()
        MyBase.new
    End Sub

    Public Property PriceList As PriceList
        Get
            Return _PriceList
        End Get
        Set(value As PriceList)
            _PriceList = value
        End Set
    End Property

    Protected Overrides Function ProcessImportLine(Line As String, LineNumber As Integer) As String
        Dim I As ImportLine
        Dim P As Product
        Dim PP As ProductPrice

        ' The first seven lines are treated as headings.
        If LineNumber < 8 Then 'Skip heading lines
            Exit Function
        End If

        If LineNumber = 1 Then 'Skip headings line
            Exit Function
        End If

        I = ParseTFProductPriceLine(Line, LineNumber)
        P = GlobalSettings.AllProducts.Find(ProductList.FindEnum.ByOrderCode, I.OrderCode)

        If Not P Is Nothing Then
            PP = _Prices.Find(ProductPriceList.FindEnum.ByProductID, P.ProductID)
            If PP Is Nothing Then
                PP = New ProductPrice
            End If

            ' IsActive comes from the parse, where a sale price of -1 marks the product inactive.
            PP.IsActive = I.IsActive
            If IsNumeric(I.ResidentPrice) = False Then
                PP.ResidentPrice = 0
                PP.SitePrice = 0
                PP.IsActive = False
            Else
                ' -1 is stored as 0. Other amounts are multiplied by 100 and rounded by CInt, e.g.
                ' 3.99 becomes 399 and 2.5 becomes 250.
                If I.ResidentPrice <> -1 Then
                    PP.ResidentPrice = CInt(I.ResidentPrice * 100)
                Else
                    PP.ResidentPrice = 0
                End If
                If I.SitePrice <> -1 Then
                    PP.SitePrice = CInt(I.SitePrice * 100)
                Else
                    PP.SitePrice = 0
                End If
            End If

            PP.PriceListID = _PriceList.PriceListID
            PP.ProductID = P.ProductID

            ' The single tax rate drives both the register and the web taxable flags.
            If I.TaxRate > 0 Then
                PP.IsTaxable = True
                PP.WebTaxable = True
            Else
                PP.IsTaxable = False
                PP.WebTaxable = False
            End If

            If PP.IsNew Then
                PP.DBNew(Nothing)
            Else
                PP.DBUpdate(Nothing)
            End If
        Else
            ' Unlike the semicolon importer, an unknown order code throws even when the row is
            ' inactive.
            Throw New Exception("Product with order code " & I.OrderCode & " does not exist")
        End If

    End Function

    Private Function ParseTFProductPriceLine(Line As String, LineNumber As Integer) As ImportLine
        Dim T() As String
        Dim I As ImportLine

        ' Only columns 0, 2, 3 and 4 are read. CDbl parses using the current culture's decimal
        ' separator and throws on non-numeric text.
        T = Line.Split("|"c)

        I.OrderCode = T(TFPriceListIOTCFormat.ORDERCODE)
        I.ResidentPrice = CDbl(T(TFPriceListIOTCFormat.SALEPRICE))
        I.SitePrice = CDbl(T(TFPriceListIOTCFormat.VENDORPRICE))
        I.TaxRate = CDbl(T(TFPriceListIOTCFormat.TAXRATE))

        ' A sale price of -1 marks the row inactive, e.g. "ABC1|Soap|-1|-1|0" deactivates that
        ' product's price with both prices stored as 0.
        If I.ResidentPrice <> -1 Then
            I.IsActive = True
        Else
            I.IsActive = False
        End If

        Return I
    End Function

    Protected Overrides Function BeforeImport() As String
        ' Caches the existing prices of PriceList, which must be set before the import starts.
        _Prices = New ProductPriceList
        _Prices.DBFind(ProductPriceList.DBFindEnum.ByPriceListID, _PriceList.PriceListID)
    End Function

    Protected Overrides Function AfterImport() As String
        ' Signals listeners once every line has been handled.
        RaiseEvent ImportComplete()
    End Function

    Public Event ImportComplete()
End Class
