Public Class TFProductIO_TC
    Inherits TFFileIOBase
    Public Enum TFProductIOFormatTC
        ORDERCODE
        SDESCRIPTION
        VENDORPRICE
        SALEPRICE
        TAXRATE
        GroupCode = 11
    End Enum

    Dim _OrderCode As String
    Dim _ShortDescription As String
    Dim _SalePrice As String
    Dim _VendorPrice As String
    Dim _TaxRate As String
    Dim _GroupID As String
    Dim _GroupCode As String
    Dim _IsActive As String

    Protected Overrides Function ExportContents() As String
        ExportContents = ""
    End Function
    Protected Overrides Function ExportTestLine(LineNumber As Long) As String
        Return Nothing
    End Function

    Protected Overrides Function ProcessImportLine(Line As String, LineNumber As Integer) As String
        Dim ProductList As New ProductList
        Dim Product As Product
        If LineNumber < 8 Then
            If LineNumber = 5 Then
                If Not Line.Trim.ToUpper = GlobalSettings.Site.Code.Trim.ToUpper Then
                    Dim response As MsgBoxResult = MsgBox("This product list was intended for " & Line.Trim & ". Do you want to import it anyway?", MsgBoxStyle.YesNoCancel, "Site Code Mismatch")
                    If response = MsgBoxResult.No Or response = MsgBoxResult.Cancel Then
                        Throw New Exception("User cancelled import.")
                    End If

                End If
            End If
            Exit Function
        End If
        Dim tsa() As String = Line.Split("|")
        ' A line with fewer than five fields is skipped without error.
        If tsa.GetUpperBound(0) < 4 Then
            Exit Function
        End If

        _OrderCode = tsa(0)
        _ShortDescription = tsa(1)
        ' Prices are scaled by 100, so "12.50" becomes "1250". Field 3 is the sale price and field
        ' 2 the vendor price.
        _SalePrice = CStr(CDbl(tsa(3)) * 100D)
        _VendorPrice = CStr(CDbl(tsa(2)) * 100D)
        _TaxRate = CStr(CDbl(tsa(4)))
        ' The group code is the optional twelfth field, at index 11.
        If tsa.Length > 11 Then _GroupCode = tsa(11) Else _GroupCode = Nothing
        If Not IsNumeric(_OrderCode.Trim) Then Throw New Exception("Line " & LineNumber.ToString & " has a non-numeric order code.")
        If Not IsNumeric(_SalePrice.Trim) Then Throw New Exception("Line " & LineNumber.ToString & " has a non-numeric sale price.")
        If Not IsNumeric(_VendorPrice.Trim) Then Throw New Exception("Line " & LineNumber.ToString & " has a non-numeric vendor price.")
        If Not IsNumeric(_TaxRate.Trim) Then Throw New Exception("Line " & LineNumber.ToString & " has a non-numeric tax rate.")
        ProductList.DBFind(True, ProductList.DBFindEnum.ByOrderCode, _OrderCode.Trim)
        If ProductList.Count < 1 Then
            Product = ProductList.NewProduct()
        Else
            Product = ProductList.Item(0)
        End If

        Product.OrderCode = _OrderCode
        Product.SalePrice = _SalePrice
        Product.VendorPrice = _VendorPrice
        Product.ShortDescription = _ShortDescription
        Product.TaxRatePercent = _TaxRate

        ' A sale price of zero or less makes the product inactive, and an order code below 1000
        ' forces it inactive whatever the price.
        If Product.SalePrice > 0 Then
            Product.IsActive = True
        Else
            Product.IsActive = False

        End If
        If Product.OrderCode < 1000 Then
            Product.IsActive = False
        End If

        Product.AssignGroupCode(_GroupCode)


        If Product.IsNew Then
            Product.DBNew()

        Else
            Product.DBUpdate()
        End If

        Return ""


    End Function

End Class
