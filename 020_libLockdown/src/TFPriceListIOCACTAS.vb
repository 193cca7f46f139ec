''' <summary>
''' Imports prices into one chosen price list from semicolon-separated lines holding an order code,
''' a price and a taxable flag. PriceList must be set before the import, because BeforeImport loads
''' that list's existing prices into _Prices and each line stamps its PriceListID. ProcessImportLine
''' finds the product by order code in GlobalSettings.AllProducts and reuses its existing price or
''' creates one. It then sets the amount in cents and the active and tax flags, and saves;
''' AfterImport raises ImportComplete.
''' </summary>
Public Class TFPriceListIOCACTAS
    Inherits TFFileFromString
    ''' <summary>
    ''' Existing prices of the target list, searched by product ID for each line.
    ''' </summary>
    Private _Prices As ProductPriceList
    Private Structure ImportLine
        Dim OrderCode As String
        Dim ResidentPrice As Double
        Dim TaxAble As String
    End Structure
    Public Enum TFPriceListIOTCFormat
        ORDERCODE = 0
        SALEPRICE = 1
        TAXABLE = 2
    End Enum

    Private _PriceList As PriceList
    Public Property PriceList() As PriceList
        Get
            Return _PriceList
        End Get
        Set(ByVal value As PriceList)
            _PriceList = value
        End Set
    End Property

    Protected Overrides Function ProcessImportLine(ByVal Line As String, ByVal LineNumber As Integer) As String
        Dim pl As ImportLine = ParseTFProductPriceLine(Line, LineNumber)
        Dim prod As Product
        Dim prodPr As ProductPrice
        prod = GlobalSettings.AllProducts.Find(ProductList.FindEnum.ByOrderCode, pl.OrderCode)
        If Not prod Is Nothing Then
            prodPr = _Prices.Find(ProductPriceList.FindEnum.ByProductID, prod.ProductID)
            If prodPr Is Nothing Then prodPr = New ProductPrice
            prodPr.IsActive = True
            ' A non-numeric price arrives as NaN from the parser and prices the product at 0,
            ' inactive. A price of -1 stays active at 0, and any other price becomes whole cents,
            ' so 3.999 gives 400.
            If Double.IsNaN(pl.ResidentPrice) Then
                prodPr.ResidentPrice = 0
                prodPr.IsActive = False
            Else
                If pl.ResidentPrice <> -1 Then
                    'this will round the price
                    prodPr.ResidentPrice = CInt(pl.ResidentPrice * 100)
                Else
                    prodPr.ResidentPrice = 0
                End If
            End If
            prodPr.PriceListID = _PriceList.PriceListID
            prodPr.ProductID = prod.ProductID
            ' Only the word TAXABLE, ignoring case and surrounding spaces, marks the price taxable
            ' both in store and on the web; anything else clears both flags.
            If pl.TaxAble.Trim.ToUpper = "TAXABLE" Then
                prodPr.IsTaxable = True
                prodPr.WebTaxable = True
            Else
                prodPr.IsTaxable = False
                prodPr.WebTaxable = False
            End If
            If prodPr.IsNew Then
                prodPr.DBNew(Nothing)
            Else
                prodPr.DBUpdate(Nothing)
            End If
        Else
            ' An order code with no matching product aborts the line with an error.
            Throw New Exception("Product with order code " & pl.OrderCode & " does not exist")
        End If
    End Function

    Private Function ParseTFProductPriceLine(ByVal Line As String, ByVal LineNumber As Integer) As ImportLine
        Dim pl As ImportLine
        Dim i As String()
        i = Line.Split(";"c)
        pl.OrderCode = i(TFPriceListIOTCFormat.ORDERCODE)
        If IsNumeric(i(TFPriceListIOTCFormat.SALEPRICE)) Then
            pl.ResidentPrice = CDbl(i(TFPriceListIOTCFormat.SALEPRICE))
        Else
            pl.ResidentPrice = Double.NaN
        End If
        pl.TaxAble = i(TFPriceListIOTCFormat.TAXABLE)
        Return pl
    End Function

    Protected Overrides Function BeforeImport() As String
        'Load all the prices in the new price list
        _Prices = New ProductPriceList
        _Prices.DBFind(ProductPriceList.DBFindEnum.ByPriceListID, _PriceList.PriceListID)
    End Function

    Protected Overrides Function AfterImport() As String
        RaiseEvent ImportComplete()
    End Function

    Public Event ImportComplete()

End Class
