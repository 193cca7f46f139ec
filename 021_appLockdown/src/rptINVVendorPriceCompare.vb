''' <summary>
''' Builds a report that compares, product by product, what up to three vendors charge per piece,
''' alongside the main vendor recorded on an inventory product. The caller sets Inventory, Products
''' and the Vendor properties before the report runs. Each setter loads its vendor's product list
''' and shows or hides that vendor's columns. FetchData walks the product enumerator one row at a
''' time and looks up the matching inventory product. Detail_Format then filters each vendor list to
''' that product, prints per-piece prices, marks the main vendor and flags rows where the main
''' vendor is not the cheapest.
''' </summary>
Public Class rptINVVendorPriceCompare

    Private _Products As libLockdown.ProductList
    Private _Product As libLockdown.Product
    ''' <summary>
    ''' Captured once by the Products setter and advanced only by FetchData, so Products must be set
    ''' before the report starts.
    ''' </summary>
    Private _ProductEnumerator As libLockdown.ProductList.ProductsEnumerator
    Private _Vendor1 As libLockdown.FinancialEntity = Nothing
    Private _Vendor1Products As libLockdown.VendorProductList = New libLockdown.VendorProductList
    Private _Vendor2 As libLockdown.FinancialEntity = Nothing
    Private _Vendor2Products As libLockdown.VendorProductList = New libLockdown.VendorProductList
    Private _Vendor3 As libLockdown.FinancialEntity = Nothing
    Private _Vendor3Products As libLockdown.VendorProductList = New libLockdown.VendorProductList
    ''' <summary>
    ''' When both flags are set, the three-vendor flag wins in Detail_Format. A row is shown only if
    ''' every displayed vendor carries the product.
    ''' </summary>
    Private _ShowThreeVendors As Boolean = False
    Private _ShowTwoVendors As Boolean = False
    Private _Inventory As libLockdown.FinancialEntity
    Private _InvProducts As libLockdown.InventoryProductList = New libLockdown.InventoryProductList
    Private _InvProduct As libLockdown.InventoryProduct
    ''' <summary>
    ''' Counts pages as footers are formatted. It is still 0 while the first page header is
    ''' formatted, which PageHeader_Format relies on.
    ''' </summary>
    Private _iPageNumber As Long = 0
    Private _sTitle As String = ""
    Private _sSubTitle As String = ""


    Public Property Inventory As libLockdown.FinancialEntity
        Get
            Return (_Inventory)
        End Get
        Set(value As libLockdown.FinancialEntity)
            _Inventory = value
            ' Loads every inventory product for this entity so FetchData can look products up by
            ' ID. The value must not be Nothing, because its EntityID is read at once.
            _InvProducts.DBFind(True, libLockdown.InventoryProductList.DBFindEnum.ByInventoryID, _Inventory.EntityID)
        End Set
    End Property

    Public Property Products As libLockdown.ProductList
        Get
            Return (_Products)
        End Get
        Set(value As libLockdown.ProductList)
            _Products = value
            ' The enumerator is taken while the OrderCode sort is active, so rows are fetched in
            ' order-code order. The filter is then dropped from the list.
            _Products.ActivateFilter("", "OrderCode ASC")
            _ProductEnumerator = _Products.GetLockedEnumerator
            _Products.DeactivateFilter()
        End Set
    End Property

    Public Property Vendor1 As libLockdown.FinancialEntity
        Get
            Return (_Vendor1)
        End Get
        Set(value As libLockdown.FinancialEntity)
            _Vendor1 = value
            If _Vendor1 Is Nothing Then
                _Vendor1Products.Clear()
                lblVendor1Header.Text = ""
            Else
                ' Vendor 1 has no visibility flag: its column is always laid out, and in the
                ' one-vendor case it alone decides whether a row shows.
                _Vendor1Products.DBFind(libLockdown.VendorProductList.DBFindEnum.ByEntityIDAll, _Vendor1.EntityID)
                lblVendor1Header.Text = _Vendor1.DisplayName
            End If
        End Set
    End Property

    Public Property Vendor2 As libLockdown.FinancialEntity
        Get
            Return (_Vendor2)
        End Get
        Set(value As libLockdown.FinancialEntity)
            _Vendor2 = value
            If (_Vendor2 Is Nothing) Then
                _Vendor2Products.Clear()
                lblVendor2Header.Text = ""
                ' Clearing Vendor2 also hides its column and drops the row requirement back to
                ' Vendor1 only.
                _ShowTwoVendors = False
                lblVendor2Header.Visible = False
                lblVendor2Price.Visible = False
            Else
                _Vendor2Products.DBFind(libLockdown.VendorProductList.DBFindEnum.ByEntityIDAll, _Vendor2.EntityID)
                lblVendor2Header.Text = _Vendor2.DisplayName
                _ShowTwoVendors = True
                lblVendor2Header.Visible = True
                lblVendor2Price.Visible = True
            End If
        End Set
    End Property

    Public Property Vendor3 As libLockdown.FinancialEntity
        Get
            Return (_Vendor3)
        End Get
        Set(value As libLockdown.FinancialEntity)
            _Vendor3 = value
            If (_Vendor3 Is Nothing) Then
                _Vendor3Products.Clear()
                _ShowThreeVendors = False
                lblVendor3Header.Visible = False
                lblVendor3Price.Visible = False
            Else
                _Vendor3Products.DBFind(libLockdown.VendorProductList.DBFindEnum.ByEntityIDAll, _Vendor3.EntityID)
                ' Setting Vendor3 makes all three vendors required for a row to appear, whatever
                ' Vendor2 is.
                _ShowThreeVendors = True
                lblVendor3Header.Visible = True
                lblVendor3Price.Visible = True
                lblVendor3Header.Text = _Vendor3.DisplayName
            End If
        End Set
    End Property

    Public Property Title As String
        Get
            Return (_sTitle)
        End Get
        Set(value As String)
            _sTitle = value
            ' The title also names the generated document.
            Me.Document.Name = value
        End Set
    End Property

    Public Property SubTitle As String
        Get
            Return (_sSubTitle)
        End Get
        Set(value As String)
            _sSubTitle = value
        End Set
    End Property

    Private Sub PageFooter_Format(sender As Object, e As EventArgs) Handles PageFooter.Format
        ' Incremented before the text is built, so the first footer reads "Page 1 of ".
        _iPageNumber += 1

        ReportFooterSettings(lblSiteName)

        lblPage.Text = "Page " & _iPageNumber & " of "
        lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString
    End Sub

    Private Sub rptTransactions_ReportStart(sender As Object, e As EventArgs) Handles MyBase.ReportStart
        ' Reset here so a rerun of the report numbers its pages from 1 again.
        _iPageNumber = 0

        FormatHeader(ReportHeader)
        FormatPageFooter(PageFooter)
        FormatPageHeader(PageHeader)
    End Sub

    Private Sub PageHeader_Format(sender As Object, e As EventArgs) Handles PageHeader.Format
        lblTitlePerPage.Text = _sTitle

        ' The first page header is always shown. Later ones follow the user's header/footer
        ' option.
        If (_iPageNumber = 0) Then
            PageHeader.Visible = True
        Else
            PageHeader.Visible = libLockdown.Globals.GlobalSettings.UserOptions.ShowReportHeaderFooter()
        End If
        If (_iPageNumber > 0) Then
            lblTitlePerPage.Visible = True
        End If
    End Sub

    Private Sub ReportHeader_Format(sender As Object, e As EventArgs) Handles ReportHeader.Format
        lblTitle.Text = _sTitle
        ' The subtitle label is hidden when the subtitle is empty, not left blank.
        If (_sSubTitle.Length > 0) Then
            lblSubTitle.Text = _sSubTitle
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False
        End If
    End Sub

    Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format
        Dim VendorProduct1 As libLockdown.VendorProduct
        Dim VendorProduct2 As libLockdown.VendorProduct
        Dim VendorProduct3 As libLockdown.VendorProduct
        Dim nPrice1 As Integer = 0
        Dim nPrice2 As Integer = 0
        Dim nPrice3 As Integer = 0
        ' Holds the per-piece price of whichever vendor is the inventory product's main vendor. It
        ' stays 0 when none of the shown vendors is the main one.
        Dim nPriceToCompare As Integer = 0

        ' Rows with no matching inventory product are hidden.
        If _Product Is Nothing = False And _InvProduct Is Nothing = False Then

            lblCode.Text = _Product.OrderCode
            lblProduct.Text = _Product.ShortDescription

            ' Each row replaces the previous filter, so every list holds only entries for the
            ' current product. Only the first match is used.
            _Vendor1Products.ActivateFilter("ProductID = " & _Product.ProductID)
            _Vendor2Products.ActivateFilter("ProductID = " & _Product.ProductID)
            _Vendor3Products.ActivateFilter("ProductID = " & _Product.ProductID)

            ' A vendor product can only be found when that vendor was set, because a cleared
            ' vendor's list is empty. This guarantees VendorN is not Nothing below.
            If _Vendor1Products.Count > 0 Then
                VendorProduct1 = _Vendor1Products(0)
            End If
            If _Vendor2Products.Count > 0 Then
                VendorProduct2 = _Vendor2Products(0)
            End If
            If _Vendor3Products.Count > 0 Then
                VendorProduct3 = _Vendor3Products(0)
            End If

            Dim bAllFound As Boolean
            ' For example, with two vendors set, a product carried only by Vendor1 gives bAllFound
            ' = False and the whole row is hidden.
            If (_ShowThreeVendors) Then
                If VendorProduct1 Is Nothing Or VendorProduct2 Is Nothing Or VendorProduct3 Is Nothing Then
                    bAllFound = False
                Else
                    bAllFound = True
                End If
            ElseIf (_ShowTwoVendors) Then
                If VendorProduct1 Is Nothing Or VendorProduct2 Is Nothing Then
                    bAllFound = False
                Else
                    bAllFound = True
                End If
            Else
                If VendorProduct1 Is Nothing Then
                    bAllFound = False
                Else
                    bAllFound = True
                End If
            End If

            ' The main-vendor markers are cleared on every row so a mark from an earlier product
            ' never carries over.
            lblVendor1Main.Text = ""
            lblVendor2Main.Text = ""
            lblVendor3Main.Text = ""
            If bAllFound = False Then
                Me.Detail.Visible = False
            Else
                Me.Detail.Visible = True

                If VendorProduct1 Is Nothing = False Then
                    If VendorProduct1.SalePiecesPerUnit > 0 Then
                        ' The per-piece price is the vendor price divided by pieces per unit,
                        ' stored in an Integer and so rounded. For example, 1000 / 3 gives 333. A
                        ' pieces-per-unit value of 0 or less yields a price of 0.
                        nPrice1 = VendorProduct1.VendorPrice() / VendorProduct1.SalePiecesPerUnit
                    Else
                        nPrice1 = 0
                    End If
                    lblVendor1Price.Text = MoneyFormatShort(nPrice1)
                    ' The marker goes on the vendor whose ID matches the inventory product's
                    ' Vendor1ID, and that vendor's price becomes the reference.
                    If _InvProduct.Vendor1ID() = Vendor1.EntityID Then
                        lblVendor1Main.Text = Chr(171).ToString
                        nPriceToCompare = nPrice1
                    End If
                End If
                If VendorProduct2 Is Nothing = False Then
                    If VendorProduct2.SalePiecesPerUnit > 0 Then
                        nPrice2 = VendorProduct2.VendorPrice() / VendorProduct2.SalePiecesPerUnit
                    Else
                        nPrice2 = 0
                    End If
                    lblVendor2Price.Text = MoneyFormatShort(nPrice2)
                    If _InvProduct.Vendor1ID() = Vendor2.EntityID Then
                        lblVendor2Main.Text = Chr(171).ToString
                        nPriceToCompare = nPrice2
                    End If
                End If
                If VendorProduct3 Is Nothing = False Then
                    If VendorProduct3.SalePiecesPerUnit > 0 Then
                        nPrice3 = VendorProduct3.VendorPrice() / VendorProduct3.SalePiecesPerUnit
                    Else
                        nPrice3 = 0
                    End If
                    lblVendor3Price.Text = MoneyFormatShort(nPrice3)
                    If _InvProduct.Vendor1ID() = Vendor3.EntityID Then
                        lblVendor3Main.Text = Chr(171).ToString
                        nPriceToCompare = nPrice3
                    End If
                End If

                ' And binds tighter than Or, so the check is true when the main vendor's price
                ' exceeds any other vendor's positive price. For example, a main price of 500
                ' against Vendor2 at 450 sets the flag. Prices of 0 never count as cheaper.
                If (nPriceToCompare > 0 And nPriceToCompare > nPrice1 And nPrice1 > 0 Or
                nPriceToCompare > nPrice2 And nPrice2 > 0 Or
                nPriceToCompare > nPrice3 And nPrice3 > 0) Then
                    lblPriceCheck.Text = Chr(180).ToString
                Else
                    lblPriceCheck.Text = ""
                End If
            End If

        Else
            Me.Detail.Visible = False
        End If

    End Sub

    Private Sub rptTransactions_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles MyBase.FetchData

        ' Returning EOF = True once the enumerator is exhausted ends the report. The fields are
        ' nulled so no stale product lingers.
        If _ProductEnumerator.MoveNext Then
            eArgs.EOF = False
            _Product = _ProductEnumerator.Current()

            ' This may find no inventory product, leaving _InvProduct Nothing, and Detail_Format
            ' then hides the row.
            _InvProduct = _InvProducts.Find(libLockdown.InventoryProductList.FindEnum.ByProductID, _Product.ProductID)
        Else
            eArgs.EOF = True
            _Product = Nothing
            _InvProduct = Nothing
        End If

    End Sub

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

    End Sub

End Class
