' Builds an inventory count sheet as an unbound ActiveReports section report. FetchData walks the
' assigned product list and, for each product, the vendor pack sizes loaded when Products is set.
' It emits one detail record per vendor pack, then one "Uncased" record. Detail_Format reads the
' shared fields FetchData leaves behind (current product, vendor product, new-product and uncased
' flags) to choose which labels show. Products must be assigned before the report runs, and
' InventoryProducts before details are formatted.
Imports libLockdown

Public Class rptINVInventoryCountSheetExtended
   Inherits GrapeCity.ActiveReports.SectionReport

   ''' <summary>
   ''' Setting this restarts the product walk and reloads the vendor products that FetchData filters
   ''' per product.
   ''' </summary>
   Public Property Products As libLockdown.ProductList
      Get
         Return _Products
      End Get
      Set(Value As libLockdown.ProductList)
         _Products = Value
         _ProductEnumerator = _Products.GetEnumerator
         ' Every vendor product is loaded once here; FetchData then narrows this same list with
         ' ActivateFilter for each product instead of querying again.
         _VendorProducts.DBFind(VendorProductList.DBFindEnum.All, 0)
      End Set
   End Property

   Public Property InventoryProducts As libLockdown.InventoryProductList
      Get
         Return _InventoryProducts
      End Get
      Set(Value As libLockdown.InventoryProductList)
         _InventoryProducts = Value
      End Set
   End Property
   Private _Products As libLockdown.ProductList
   Private _Product As libLockdown.Product
   Private _ProductEnumerator As libLockdown.ProductList.ProductsEnumerator

   Private _InventoryProducts As libLockdown.InventoryProductList
   Private _InventoryProduct As libLockdown.InventoryProduct

   Private _VendorProducts As New libLockdown.VendorProductList
   Private _VendorProductEnumerator As libLockdown.VendorProductList.VendorProductEnumerator
   Private _VendorProduct As libLockdown.VendorProduct
   ''' <summary>
   ''' True once the current product's vendor packs are exhausted or it has none: the record being
   ''' emitted is the product's uncased line, and the next fetch moves to the next product.
   ''' </summary>
   Private _UncasedItems As Boolean
   ''' <summary>
   ''' True only on a product's first record, the only record that prints the code, description and
   ''' count line.
   ''' </summary>
   Private _NewProduct As Boolean

   ''' <summary>
   ''' Pack size and unit of the previous vendor row, used to hide a following row with the same
   ''' pack; uncased rows reset them to zero.
   ''' </summary>
   Private _LastVendorProductCount As Integer
   Private _LastVendorProductUnit As ProductUnits.ProductUnitTypes

   ''' <summary>
   ''' Incremented in the page footer, so it is still 0 while the first page's header formats.
   ''' </summary>
   Private _iPageNumber As Long = 0
   Private _sTitle As String = ""
   Private _sSubTitle As String = ""

   Public Property Title As String
      Get
         Return _sTitle
      End Get
      Set(value As String)
         _sTitle = value
         ' The title also names the generated document.
         Document.Name = value
      End Set
   End Property

   Public Property SubTitle As String
      Get
         Return _sSubTitle
      End Get
      Set(value As String)
         _sSubTitle = value
      End Set
   End Property

   Public Sub New()
      ' This call is required by the Windows Form Designer.
      InitializeComponent()
      ' Add any initialization after the InitializeComponent() call.
   End Sub


   Private Sub PageFooter_Format(sender As Object, e As EventArgs) Handles PageFooter.Format

      _iPageNumber += 1

      ReportFooterSettings(lblSiteName)

      lblPage.Text = "Page " & _iPageNumber & " of "
      lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString()

   End Sub

   Private Sub rptTransactions_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart

      _iPageNumber = 0
      ' Restart the product enumerator so a rerun reads the products from the first one again.
      If _Products IsNot Nothing Then _ProductEnumerator = _Products.GetEnumerator

      '11/12/2012  Added basic header settings
      ' Tag 8764
      modReports.FormatHeader(ReportHeader)
      modReports.FormatPageFooter(PageFooter)
      modReports.FormatPageHeader(PageHeader)

      Me.Fields.Add("ProductID")

   End Sub

   Private Sub PageHeader_Format(sender As Object, e As EventArgs) Handles PageHeader.Format

      lblTitlePerPage.Text = _sTitle

      ' The header formats before the footer increments the counter, so 0 means page 1: its header
      ' always shows, while later pages follow the user option.
      If _iPageNumber = 0 Then
         PageHeader.Visible = True
      Else
         PageHeader.Visible = GlobalSettings.UserOptions.ShowReportHeaderFooter
      End If

      If _iPageNumber > 0 Then lblTitlePerPage.Visible = True

   End Sub

   Private Sub ReportHeader_Format(sender As Object, e As EventArgs) Handles ReportHeader.Format

      lblTitle.Text = _sTitle

      If _sSubTitle.Length > 0 Then
         lblSubTitle.Text = _sSubTitle
         lblSubTitle.Visible = True
      Else
         lblSubTitle.Visible = False
      End If

   End Sub


    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format

      ' Cleared first because the same controls are reused for every record.
      lblCaseQty.Text = ""
      lblExtended.Text = ""

      Detail.Visible = True

      If Not _Product Is Nothing Then

         ' hide sale case price and uncased quantity totals
         lblTotal.Visible = False
         lblTotalDetail.Visible = False
         lblExtended.Visible = True
         lblQty.Visible = True
         lblCaseQty.Visible = True

         If _NewProduct Then
            lineCountLine.Visible = True
            lblCode.Visible = True
            lblProduct.Visible = True

            lblCode.Text = _Product.OrderCode
            lblProduct.Text = ""
            ' A bin location is prefixed only when the inventory list has entries and the option
            ' is on; bin "A3" with description "Widget" gives "A3 Widget".
            If _InventoryProducts.Count > 0 And GlobalSettings.UserOptions.BinLocationsInvCountSheetExt Then
               _InventoryProduct = _InventoryProducts.Find(InventoryProductList.FindEnum.byProductID, _Product.ProductID)
               If Not _InventoryProduct Is Nothing Then
                  lblProduct.Text = lblProduct.Text & _InventoryProduct.DisplayBinLocation & " "
               End If
            End If
            lblProduct.Text = lblProduct.Text & _Product.ShortDescription
         Else
            lineCountLine.Visible = False
            lblCode.Visible = False
            lblProduct.Visible = False
         End If


         If Not _VendorProduct Is Nothing Then

            ' Vendor rows are sorted by SalePiecesPerUnit then PurchaseUnit, so equal packs are
            ' adjacent; two vendors both selling 12 per case print only the first row.
            If _VendorProduct.SalePiecesPerUnit = _LastVendorProductCount And _VendorProduct.PurchaseUnit = _LastVendorProductUnit Then
               Detail.Visible = False
            End If

            lblCaseQty.Text = "x " & _VendorProduct.SalePiecesPerUnit & "/" & ProductUnits.DisplayUnitType(_VendorProduct.PurchaseUnit)
            _LastVendorProductCount = _VendorProduct.SalePiecesPerUnit
            _LastVendorProductUnit = _VendorProduct.PurchaseUnit
         ElseIf _UncasedItems Then
            _LastVendorProductCount = 0
            _LastVendorProductUnit = 0
            lblCaseQty.Text = "Uncased"
            lblTotal.Visible = True
            lblTotalDetail.Visible = True
         End If

      End If

   End Sub


    Private Sub rptTransactions_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData

      ' A null _Product means nothing has been fetched yet (or the walk ended); otherwise the next
      ' record is another vendor pack, the uncased line, or the next product.
      If _Product Is Nothing Then
         'Perform first Get of products
         If _ProductEnumerator.MoveNext Then
            'See if we have vendor products
            _NewProduct = True
            _Product = _ProductEnumerator.Current
            ' The sort puts identical packs next to each other, which the duplicate check in
            ' Detail_Format relies on.
            _VendorProducts.ActivateFilter("ProductID = " & _Product.ProductID, "SalePiecesPerUnit ASC, PurchaseUnit ASC", DataViewRowState.CurrentRows)
            _VendorProductEnumerator = _VendorProducts.GetLockedEnumerator()

            If _VendorProductEnumerator.MoveNext Then
               _VendorProduct = _VendorProductEnumerator.Current
            Else
               _VendorProduct = Nothing
               _UncasedItems = True
            End If
            eArgs.EOF = False
         Else
            eArgs.EOF = True
            _Product = Nothing
         End If

      Else
         'We have a product
         If _VendorProductEnumerator.MoveNext Then
            'There is another vendor prodcut; return this
            _NewProduct = False
            _VendorProduct = _VendorProductEnumerator.Current
            eArgs.EOF = False
         ElseIf _UncasedItems Then
            ' The uncased record for this product has already been emitted, so advance to the next
            ' product.
            _UncasedItems = False
            If _ProductEnumerator.MoveNext Then
               'See if we have vendor products
               _NewProduct = True
               _Product = _ProductEnumerator.Current

               Me.Fields("ProductID").Value = _Product.ProductID

               _VendorProducts.ActivateFilter("ProductID = " & _Product.ProductID, "SalePiecesPerUnit ASC, PurchaseUnit ASC", DataViewRowState.CurrentRows)
               _VendorProductEnumerator = _VendorProducts.GetLockedEnumerator

               If _VendorProductEnumerator.MoveNext Then
                  _VendorProduct = _VendorProductEnumerator.Current
               Else
                  _VendorProduct = Nothing
                  _UncasedItems = True
               End If

               eArgs.EOF = False
            Else
               'No more report data
               eArgs.EOF = True
               _Product = Nothing
            End If
         Else
            ' Once vendor packs run out, one extra uncased record is emitted for the same product.
            ' A product with packs 6 and 12 gives records 6, 12, uncased. A product with none
            ' gives a single uncased record.
            _VendorProduct = Nothing
            _NewProduct = False
            _UncasedItems = True
            eArgs.EOF = False
         End If
      End If

   End Sub

   Private Sub GroupHeader1_Format(sender As Object, e As EventArgs) Handles GroupHeader1.Format
   End Sub
End Class
