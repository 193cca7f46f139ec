''' <summary>
''' Writes the product catalog as a quoted, comma-separated text file to either the SMART kiosk
''' folder or the Telmate folder. It includes active products that have an active price in the first
''' price list. Each row carries the order code, description, category and resident price. The SMART
''' layout adds four tax-rate columns taken from the first customer detail tied to that price list,
''' and the other layout adds a Y/N Taxable column. No file is written when there are no active
''' products.
''' </summary>
Public Class TelmateProductCSVExport
  Inherits TFFileFromString

  Public Sub Export()
    Export(False)
  End Sub
  Public Sub Export(ByVal IsSMARTExport As Boolean)
    Dim myList As New ProductList
    myList.DBFind(True, ProductList.DBFindEnum.AllActiveProducts)

    Dim myPriceLists As New PriceListList
    Dim myCustomerDetails As New CustomerDetailList
    Dim myProductPrices As New ProductPriceList

    Dim myCustomerDetail As New CustomerDetail

    myPriceLists.DBFind(PriceListList.DBFindEnum.All)
    ' Only the first price list is used, both for prices and for selecting the customer detail
    ' whose tax rates fill the SMART columns.
    myProductPrices.DBFind(ProductPriceList.DBFindEnum.ByPriceListID, myPriceLists.Item(0).PriceListID)
    myCustomerDetails.DBFind(CustomerDetailList.DBFindEnum.ByPriceListID, myPriceLists.Item(0).PriceListID)

    myCustomerDetail = myCustomerDetails.Item(0)

    Dim ExportFolder As String = String.Empty
    If IsSMARTExport Then
      ExportFolder = GlobalSettings.UserOptions.SMARTPodKioskCatalogFolder
    Else
      ExportFolder = GlobalSettings.UserOptions.TelmateCatalogCSVEXportFolder
    End If
    ' "HH" is a 24-hour clock, so 01:05 and 13:05 on the same day produce different
    ' names.
    _FileName = IO.Path.Combine(ExportFolder, "Products" & Date.Now.ToString("MMddyyyyHHmm") & ".txt")

    ' If there are active products but none has an active price, the file still gets a header with
    ' no rows.
    If myList.Count > 0 Then
      _FileContents.Append("""ItemId"",")
      _FileContents.Append("""Description"",")
      _FileContents.Append("""CatId"",")
      _FileContents.Append("""Price"",")
      If IsSMARTExport Then
        _FileContents.Append("""Tax1"",")
        _FileContents.Append("""Tax2"",")
        _FileContents.Append("""Tax3"",")
        _FileContents.Append("""Tax4""" & vbCrLf)
      Else
        _FileContents.Append("""Taxable""" & vbCrLf)
      End If
      For Each myProduct As Product In myList
        ' Products without a price row, or with an inactive one, are left out of the file.
        If Not myProductPrices.Find(ProductPriceList.FindEnum.ByProductID, myProduct.ProductID) Is Nothing AndAlso myProductPrices.Find(ProductPriceList.FindEnum.ByProductID, myProduct.ProductID).IsActive Then
          _FileContents.Append("""" & myProduct.OrderCode & """,")
          ' Double quotes are removed so the text cannot end its quoted field early.
          _FileContents.Append("""" & myProduct.ShortDescription.Replace("""", String.Empty).Replace(",", ",") & """,")
          ' Category is the group code padded to two digits, a dot and the group name, e.g. code 7
          ' and name "Snacks" give "07.Snacks".
          _FileContents.Append("""" & myProduct.Group.GroupCode.ToString.PadLeft(2, "0"c) & "." & myProduct.Group.Name.Trim.Replace("""", String.Empty).Replace(",", ",") & """,")
          _FileContents.Append("""" & MoneyFormatShort(myProductPrices.Find(ProductPriceList.FindEnum.ByProductID, myProduct.ProductID).ResidentPrice) & """,")
          If IsSMARTExport Then
            Dim myProductPrice As ProductPrice = myProductPrices.Find(ProductPriceList.FindEnum.ByProductID, myProduct.ProductID)
            If myProductPrice.IsTaxable Then
              ' Stored rates are divided by 1000, so a stored 7250 is written as 7.25.
              _FileContents.Append("""" & myCustomerDetail.TaxRate / 1000 & """,")
            Else
              _FileContents.Append("""0"",")
            End If
            If myProductPrice.IsTaxable2 Then
              _FileContents.Append("""" & myCustomerDetail.TaxRate2 / 1000 & """,")
            Else
              _FileContents.Append("""0"",")
            End If
            If myProductPrice.IsTaxable3 Then
              _FileContents.Append("""" & myCustomerDetail.TaxRate3 / 1000 & """,")
            Else
              _FileContents.Append("""0"",")
            End If
            If myProductPrice.IsTaxable4 Then
              ' Last column, so no trailing comma; the row ends with the line break below.
              _FileContents.Append("""" & myCustomerDetail.TaxRate4 / 1000 & """")
            Else
              _FileContents.Append("""0""")
            End If
          Else
            If myProductPrices.Find(ProductPriceList.FindEnum.ByProductID, myProduct.ProductID).IsTaxable Then
              _FileContents.Append("""Y""")
            Else
              _FileContents.Append("""N""")
            End If
          End If

          _FileContents.Append(vbCrLf)
        End If
      Next

      Dim myStream As System.IO.Stream = Nothing
      ExportFile(myStream)
    End If
  End Sub
End Class
