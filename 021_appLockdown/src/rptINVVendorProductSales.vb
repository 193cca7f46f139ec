' Builds a section report that lists products with vendor details, quantity on hand and sales for
' a date range. The caller first sets StartDate, EndDate and ShowInactiveVendorProducts, then
' Products, which loads vendors, their vendor products and the account changes for the range, then
' InventoryLocations, which loads the inventory records, and optionally Customers. At ReportStart
' the inventory accounts for each location go into _ProductAccounts. FetchData then advances the
' product enumerator and finds the current product's inventory record, and Detail_Format fills one
' row from those fields. _ProductAccounts is shared across rows: each row filters it and then
' clears the filter, because the next row's on-hand call receives the unfiltered list.
Imports clDatabase
Imports libLockdown

''' <summary>
''' Lists each product with vendor details, quantity on hand at the chosen locations and sales in
''' the date range. Set the date range and ShowInactiveVendorProducts, then Products and
''' InventoryLocations, before running.
''' </summary>
Public Class rptINVVendorProductSales
    Inherits GrapeCity.ActiveReports.SectionReport


    ''' <summary>
    ''' Running sum of ExtPrice, taken from the first listed vendor product of each detail row and
    ''' set back to 0 in the report footer.
    ''' </summary>
    Private _TotalValue As Integer

    Private _Products As ProductList
    ''' <summary>
    ''' Current product for Detail_Format, set by FetchData and reset to Nothing once the enumerator
    ''' is exhausted.
    ''' </summary>
    Private _Product As Product
    Private _ProductEnumerator As ProductList.ProductsEnumerator
    ''' <summary>
    ''' Inventory accounts for every chosen location, reloaded at each ReportStart and filtered per
    ''' row in Detail_Format.
    ''' </summary>
    Private _ProductAccounts As New AccountList
    Private _InventoryLocations As FinancialEntityList
    Private _Vendors As New FinancialEntityList
    ''' <summary>
    ''' Maps a vendor EntityID to that vendor's VendorProductList, built in the Products setter and
    ''' read in Detail_Format.
    ''' </summary>
    Private _VendorProducts As New Hashtable
    ''' <summary>
    ''' Balance changes between StartDate and EndDate, which Detail_Format reads by AccountID to
    ''' total each product's sales.
    ''' </summary>
    Private _AccountChanges As New AccountChanges
    ''' <summary>
    ''' Read twice: once when Products is set, to choose which vendor products load, and again for
    ''' each vendor product row in Detail_Format.
    ''' </summary>
    Public ShowInactiveVendorProducts As Boolean

    ''' <summary>
    ''' Loads this entity's inventory rows at assignment. Assigning Nothing throws on EntityID.
    ''' </summary>
    Public Property Inventory As FinancialEntity
        Set(value As FinancialEntity)
            Me._Inventory = value
            ' Fills the same _InvProducts list that FetchData searches by product ID. The
            ' InventoryLocations setter adds to this list with False as the first argument.
            _InvProducts.DBFind(True, InventoryProductList.DBFindEnum.ByInventoryID, _Inventory.EntityID)
        End Set
        Get
            Return _Inventory
        End Get
    End Property
    Private _Inventory As FinancialEntity
    Private _InvProducts As New InventoryProductList
    Private _InvProduct As InventoryProduct
    ''' <summary>
    ''' Optional. When it is Nothing, Detail_Format filters sales by product only and never hides a
    ''' row for having no sales.
    ''' </summary>
    Private _Customers As FinancialEntityList

    ''' <summary>
    ''' The two dates reach _AccountChanges only when Products is set. ReportStart also compares
    ''' them with today to choose the sales column heading.
    ''' </summary>
    Private _EndDate As Date
    Private _StartDate As Date

    Property StartDate As Date
        Set(value As Date)
            _StartDate = value
        End Set
        Get
            Return _StartDate
        End Get
    End Property

    Property EndDate As Date
        Set(value As Date)
            _EndDate = value
        End Set
        Get
            Return _EndDate
        End Get
    End Property

    ''' <summary>
    ''' Setting this loads the vendor product lists and the sales changes. It reads
    ''' ShowInactiveVendorProducts, StartDate and EndDate at that moment, so set those three first;
    ''' changing them later has no effect until Products is set again. It also restarts the product
    ''' enumerator that FetchData walks.
    ''' </summary>
    Property Products As ProductList
        Set(NewProducts As ProductList)
            _Products = NewProducts
            ' A fresh enumerator, so the next run starts again at the first product.
            _ProductEnumerator = _Products.GetEnumerator
            ' Every entity in the vendor group is loaded, whatever products were passed in.
            _Vendors.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.Vendor)
            Dim VendorProducts As VendorProductList
            _VendorProducts.Clear()
            For Each Vendor As FinancialEntity In _Vendors
                VendorProducts = New VendorProductList
                If ShowInactiveVendorProducts Then
                    VendorProducts.DBFind(VendorProductList.DBFindEnum.ByEntityIDAll, Vendor.EntityID)
                Else
                    VendorProducts.DBFind(VendorProductList.DBFindEnum.ByEntityIDActive, Vendor.EntityID)
                End If
                ' Keyed by vendor EntityID. Hashtable.Add throws if the same ID appears twice, and
                ' the Clear above lets Products be set more than once.
                _VendorProducts.Add(Vendor.EntityID, VendorProducts)
            Next

            _AccountChanges.SinceDate = _StartDate
            _AccountChanges.EndDate = _EndDate
            _AccountChanges.UseEndDate = True
            ' Both loads fill _AccountChanges, which Detail_Format queries through
            ' GetBalanceChangeByID for each customer-sales account.
            _AccountChanges.LoadChangesByAccountID(Globals.GlobalSettings.Database, True, 0, 99)
            _AccountChanges.LoadChangesByAccountNumber(Globals.GlobalSettings.Database)
        End Set
        Get
            Return _Products
        End Get
    End Property

    Property InventoryLocations As FinancialEntityList
        Set(NewLocations As FinancialEntityList)

            _InventoryLocations = NewLocations
            ' Every location is loaded into the same list that FetchData searches for each
            ' product's inventory record.
            For Each InventoryLocation As FinancialEntity In _InventoryLocations
                _InvProducts.DBFind(False, InventoryProductList.DBFindEnum.ByInventoryID, InventoryLocation.EntityID)
            Next
        End Set
        Get
            Return _InventoryLocations
        End Get
    End Property

    Property Customers As FinancialEntityList
        Set(NewCustomers As FinancialEntityList)
            _Customers = NewCustomers
        End Set
        Get
            Return _Customers
        End Get
    End Property

    ''' <summary>
    ''' Applies a filter to _ProductAccounts so that only this product's accounts for the chosen
    ''' customers remain. Detail_Format calls it only when _Customers is set.
    ''' </summary>
    Private Sub CustomerFilter(ProductId As Long)
        ' Clears the previous product's filter before the new one is applied.
        _ProductAccounts.DeactivateFilter()
        ' For customers 5 and 8 and product 42 this builds "(EntityID = 5 OR EntityID = 8) And
        ' SubAccountKey = 42". The Remove drops the trailing " OR ", which is four characters.
        Dim Filter As String = "("
        For Each Customer As FinancialEntity In _Customers
            Filter = Filter + "EntityID = " + CStr(Customer.EntityID) + " OR "
        Next
        ' With an empty customer list the filter is still just "(", so its length is 1 and the
        ' result is "(1 = 0) And SubAccountKey = 42", which matches no rows and gives zero sales.
        If Filter.Length > 1 Then Filter = Filter.Remove(Filter.Length - 4, 4) Else Filter = Filter + "1 = 0"
        Filter = Filter + ") And SubAccountKey = " + CStr(ProductId)
        ' The filter stays active until Detail_Format clears it after totalling the sales.
        If _Customers IsNot Nothing Then _ProductAccounts.ActivateFilter(Filter, "", DataViewRowState.CurrentRows)
    End Sub

    Public Property Title As String
        Set(value As String)
            _sTitle = value
            ' Also names the generated document.
            Document.Name = value
        End Set
        Get
            Return _sTitle
        End Get
    End Property

    Public Property SubTitle As String
        Set(value As String)
            _sSubTitle = value
        End Set
        Get
            Return _sSubTitle
        End Get
    End Property


    ''' <summary>
    ''' Incremented in the page footer and set back to 0 at ReportStart. The page header reads it to
    ''' tell the first page from later ones.
    ''' </summary>
    Private _iPageNumber As Long = 0
    Private _sTitle As String = ""
    Private _sSubTitle As String = ""
    ''' <summary>
    ''' Builds the sections and controls only. No report data is loaded until the properties are
    ''' set.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub


    ''' <summary>
    ''' Runs once per page and raises the page counter before the footer text is written.
    ''' </summary>
    Private Sub PageFooter_Format(sender As Object, e As EventArgs) Handles PageFooter.Format
        _iPageNumber += 1

        ReportFooterSettings(Me.lblSiteName)
        ' The txtPageCount summary box next to this label supplies the total page count after "of
        ' ".
        Me.lblPage.Text = "Page " + _iPageNumber.ToString + " of "
        lblPrintDate.Text = "Printed " + Date.Today.ToShortDateString
    End Sub

    Private Sub rptTransactions_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        ' Reset so a rerun numbers pages from 1 again. The footer shows "Page N of " followed by
        ' the page count summary box.
        _iPageNumber = 0
        ' These shared formatting helpers run on the sections before any of them formats.
        FormatHeader(Me.ReportHeader)
        FormatPageFooter(Me.PageFooter)
        FormatPageHeader(Me.PageHeader)

        ' InventoryLocations must be set before the report runs, because the account list is
        ' rebuilt from each location on every run.
        _ProductAccounts.Clear()
        ' A Nothing location list makes this loop throw, so the report cannot run without
        ' InventoryLocations.
        For Each InventoryLocation As FinancialEntity In _InventoryLocations
            _ProductAccounts.DBFindInventoryAccounts(False, 0, InventoryLocation.EntityID)
        Next

        ' The header reads "14 day sale" only for the exact range from 14 days before today to
        ' tomorrow, both at midnight. For example, a run on the 20th needs StartDate the 6th and
        ' EndDate the 21st. Any other range, or a time part, gives "Sales".
        If _StartDate = Today.Subtract(New TimeSpan(14, 0, 0, 0)) And _EndDate = Today.AddDays(1) Then
            lblSalesHeader.Text = "14 day sale"
        Else
            lblSalesHeader.Text = "Sales"
        End If
    End Sub

    ''' <summary>
    ''' Chooses the header's visibility and whether the per-page title shows for each page.
    ''' </summary>
    Private Sub PageHeader_Format(sender As Object, e As EventArgs) Handles PageHeader.Format
        lblTitlePerPage.Text = _sTitle
        ' _iPageNumber is raised in the page footer, so it is still 0 while the first page header
        ' formats. That page always shows the header, and later pages follow the user option.
        If _iPageNumber = 0 Then
            PageHeader.Visible = True
        Else
            PageHeader.Visible = Globals.GlobalSettings.UserOptions.ShowReportHeaderFooter()
        End If

        ' The per-page title starts hidden, since the report header already shows the title on the
        ' first page.
        lblTitlePerPage.Visible = (_iPageNumber > 0)

    End Sub

    ''' <summary>
    ''' The subtitle line is hidden when SubTitle is empty, which is its initial value.
    ''' </summary>
    Private Sub ReportHeader_Format(sender As Object, e As EventArgs) Handles ReportHeader.Format
        lblTitle.Text = _sTitle
        If _sSubTitle.Length > 0 Then
            lblSubTitle.Text = _sSubTitle
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Fills one product row from _Product and _InvProduct. It reads the vendor lists,
    ''' _ProductAccounts and _AccountChanges prepared earlier.
    ''' </summary>
    Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format
        Dim SubProducts As Integer
        Dim ExtPrice As Integer
        Dim StrSpacer As String
        Dim bTotal As Boolean
        Dim Vendor As FinancialEntity
        Dim SalesQty As Integer
        Dim VendorProducts As VendorProductList
        ' Both fields are Nothing after the last record, and _InvProduct is Nothing for a product
        ' with no inventory record at the loaded locations. Either case hides the row.
        If _Product IsNot Nothing And _InvProduct IsNot Nothing Then
            Me.Detail.Visible = True
            ' The text boxes keep their text between rows and the loop below appends with +=, so
            ' every field is emptied first.
            txtCode.Text = ""
            txtPrice.Text = ""
            txtProduct.Text = ""
            txtSKU.Text = ""
            txtCaseSize.Text = ""
            txtVendor.Text = ""
            txtOnHand.Text = ""
            txtSales.Text = ""

            SalesQty = 0
            ' Only the inventory record's Vendor1ID is used to pick the vendor for this row.
            Vendor = _Vendors.Find(_InvProduct.Vendor1ID)
            If Vendor IsNot Nothing Then
                ' The key exists whenever Vendor came from _Vendors, because the Products setter
                ' added an entry for every vendor in that list.
                VendorProducts = _VendorProducts.Item(Vendor.EntityID)
                ' Narrows this vendor's list to the current product before it is counted and
                ' looped.
                VendorProducts.ActivateFilter("ProductID = " + _Product.ProductID.ToString, "", DataViewRowState.CurrentRows)
                ' With no matching vendor product, the row shows the product's own order code,
                ' description and vendor price. The on-hand, case size and SKU fields stay blank.
                If VendorProducts.Count = 0 Then
                    txtCode.Text = _Product.OrderCode
                    txtProduct.Text = _Product.ShortDescription
                    ExtPrice = SubProducts * _Product.VendorPrice
                    txtPrice.Text = MoneyFormat(_Product.VendorPrice)
                Else
                    bTotal = True
                    For Each VendorProduct As VendorProduct In VendorProducts
                        If ShowInactiveVendorProducts Or VendorProduct.IsActive = True Then
                            ' Vendor products after the first start on a new line, so several can
                            ' stack inside one detail row.
                            If VendorProduct.VendorProductID <> VendorProducts(0).VendorProductID Then
                                StrSpacer = vbNewLine
                            Else
                                StrSpacer = ""
                            End If
                            txtCode.Text += StrSpacer + CStr(_Product.OrderCode)
                            txtProduct.Text += StrSpacer + _Product.ShortDescription
                            If Vendor IsNot Nothing Then
                                txtVendor.Text = StrSpacer + Vendor.Name
                                ' Quantity on hand across all chosen locations as of Now. It is
                                ' the same for every vendor product line of this product.
                                SubProducts = _Product.GetQtyOnHand(_ProductAccounts, _InventoryLocations, Now, True)
                                txtOnHand.Text = StrSpacer + CStr(SubProducts)
                                ' A case size of zero counts as False here, which skips the
                                ' division.
                                If VendorProduct.SalePiecesPerUnit Then
                                    ' Spreads the case price over the case size for each unit on
                                    ' hand. For example, 24 on hand, case price 36 and case size
                                    ' 12 give 24 * 3 = 72. The result is stored in an Integer, so
                                    ' fractions are rounded.
                                    ExtPrice = SubProducts * (VendorProduct.VendorPrice / VendorProduct.SalePiecesPerUnit)
                                    ' The price column shows the full case price, not the per-unit
                                    ' price used for ExtPrice.
                                    txtPrice.Text += StrSpacer + MoneyFormat(VendorProduct.VendorPrice)
                                    txtCaseSize.Text += StrSpacer + CStr(VendorProduct.SalePiecesPerUnit)
                                Else
                                    ExtPrice = 0
                                End If
                                ' Only the first listed vendor product adds to _TotalValue, so a
                                ' product shown with several vendor rows is counted once.
                                If bTotal Then
                                    _TotalValue += ExtPrice
                                    bTotal = False
                                End If
                                txtSKU.Text += StrSpacer + VendorProduct.SKU
                            Else
                                txtVendor.Text += StrSpacer + "NO VENDOR"
                                txtPrice.Text += StrSpacer
                            End If
                        End If
                    Next
                End If
            Else
                ' No vendor matched Vendor1ID, so on hand is computed without the account list.
                txtVendor.Text = "NO VENDOR"
                txtCode.Text = _Product.OrderCode
                txtProduct.Text = _Product.ShortDescription
                ' GetQtyOnHand's numeric result is converted to text on assignment.
                txtOnHand.Text = _Product.GetQtyOnHand(Nothing, _InventoryLocations, Now, True)
            End If

            If Me._Customers IsNot Nothing Then
                ' Sales come from the changes loaded for StartDate to EndDate in the Products
                ' setter. They are limited to the chosen customers when a customer list is set.
                CustomerFilter(_Product.ProductID)
            Else
                _ProductAccounts.ActivateFilter("SubAccountKey = " + _Product.ProductID.ToString, "", DataViewRowState.CurrentRows)
            End If

            ' Sums the period's changes on this product's customer-sales quantity accounts. For
            ' example, accounts with changes of 3 and 5 give 8.
            Dim TotalChange As Integer = 0
            For Each Account As Account In _ProductAccounts
                ' The SubAccountKey test repeats the filter's condition. Only accounts of the
                ' customer-sales quantity type are counted.
                If Account.AccountNumber = AccountList.AccountType.INVENTORY_QTY_CUSTOMER_SALES And Account.SubAccountKey = _Product.ProductID Then
                    TotalChange += _AccountChanges.GetBalanceChangeByID(Account.AccountID, Account.IsDebitBalance)
                End If
            Next

            ' Leaves the account list unfiltered for the next row, whose GetQtyOnHand call
            ' receives _ProductAccounts.
            _ProductAccounts.DeactivateFilter()

            txtSales.Text = TotalChange.ToString()

            ' With a customer list, inactive products with no sales in the range are hidden.
            If Me._Customers IsNot Nothing And TotalChange = 0 And Not _Product.IsActive Then
                Me.Detail.Visible = False
            End If
        Else
            ' Hides the rows left with no product or no inventory record.
            Me.Detail.Visible = False
        End If
    End Sub


    ''' <summary>
    ''' Supplies one product per detail record, and EOF ends the report. The inventory record is
    ''' looked up in the list filled by Inventory and InventoryLocations.
    ''' </summary>
    Private Sub rptTransactions_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData


        If _ProductEnumerator.MoveNext Then
            eArgs.EOF = False
            _Product = _ProductEnumerator.Current
            ' Find gives Nothing when no loaded location holds this product, and Detail_Format
            ' then hides the row.
            _InvProduct = _InvProducts.Find(InventoryProductList.FindEnum.ByProductID, _Product.ProductID)
        Else
            ' EOF tells the report that no more detail records follow.
            eArgs.EOF = True
            _Product = Nothing
            _InvProduct = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Empties the total label and sets _TotalValue back to 0, so a rerun starts summing from zero.
    ''' </summary>
    Private Sub ReportFooter_Format(sender As Object, e As EventArgs) Handles ReportFooter.Format
        lblTotalValue.Text = ""
        _TotalValue = 0
    End Sub

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptINVVendorProductSales))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.lblTitle = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Shape2 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape3 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape4 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape5 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape8 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape11 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape12 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape13 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape1 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.lblSubTitle = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Shape14 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Label6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label8 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblTitlePerPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label11 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label12 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label14 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label21 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label22 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSalesHeader = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtCode = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtProduct = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtVendor = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtPrice = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtOnHand = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtCaseSize = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtSKU = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtSales = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalValue = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label19 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSalesHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtProduct, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtVendor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPrice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOnHand, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCaseSize, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSKU, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalValue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtCode, Me.txtProduct, Me.txtVendor, Me.txtPrice, Me.txtOnHand, Me.txtCaseSize, Me.txtSKU, Me.txtSales})
        Me.Detail.Height = 0.2291667!
        Me.Detail.Name = "Detail"
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTitle, Me.Shape2, Me.Shape3, Me.Shape4, Me.Shape5, Me.Shape8, Me.Shape11, Me.Shape12, Me.Shape13, Me.Shape1, Me.lblSubTitle})
        Me.ReportHeader.Height = 0.8013889!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTotalValue, Me.Label19})
        Me.ReportFooter.Height = 0.3125!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Shape14, Me.Label6, Me.Label8, Me.Line2, Me.Line3, Me.lblTitlePerPage, Me.Label11, Me.Label12, Me.Label14, Me.Label21, Me.Label22, Me.lblSalesHeader})
        Me.PageHeader.Height = 0.7916667!
        Me.PageHeader.Name = "PageHeader"
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSiteName, Me.Line1, Me.lblPage, Me.txtPageCount, Me.lblPrintDate})
        Me.PageFooter.Height = 0.2708333!
        Me.PageFooter.Name = "PageFooter"
        '
        'lblTitle
        '
        Me.lblTitle.Height = 0.5!
        Me.lblTitle.HyperLink = Nothing
        Me.lblTitle.Left = 1.713542!
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Style = "font-size: 18pt; text-align: center; vertical-align: middle"
        Me.lblTitle.Text = "Title"
        Me.lblTitle.Top = 0.0625!
        Me.lblTitle.Width = 5.5!
        '
        'Shape2
        '
        Me.Shape2.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape2.Height = 0.075!
        Me.Shape2.Left = 1.338542!
        Me.Shape2.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape2.Name = "Shape2"
        Me.Shape2.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape2.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape2.Top = 0.125!
        Me.Shape2.Width = 0.0625!
        '
        'Shape3
        '
        Me.Shape3.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape3.Height = 0.075!
        Me.Shape3.Left = 1.338542!
        Me.Shape3.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape3.Name = "Shape3"
        Me.Shape3.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape3.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape3.Top = 0.25!
        Me.Shape3.Width = 0.0625!
        '
        'Shape4
        '
        Me.Shape4.Height = 0.075!
        Me.Shape4.Left = 1.463542!
        Me.Shape4.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape4.Name = "Shape4"
        Me.Shape4.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape4.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape4.Top = 0.25!
        Me.Shape4.Width = 0.0625!
        '
        'Shape5
        '
        Me.Shape5.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape5.Height = 0.075!
        Me.Shape5.Left = 1.338542!
        Me.Shape5.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape5.Name = "Shape5"
        Me.Shape5.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape5.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape5.Top = 0.375!
        Me.Shape5.Width = 0.0625!
        '
        'Shape8
        '
        Me.Shape8.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape8.Height = 0.075!
        Me.Shape8.Left = 7.463542!
        Me.Shape8.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape8.Name = "Shape8"
        Me.Shape8.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape8.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape8.Top = 0.375!
        Me.Shape8.Width = 0.075!
        '
        'Shape11
        '
        Me.Shape11.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape11.Height = 0.075!
        Me.Shape11.Left = 7.463542!
        Me.Shape11.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape11.Name = "Shape11"
        Me.Shape11.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape11.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape11.Top = 0.25!
        Me.Shape11.Width = 0.0625!
        '
        'Shape12
        '
        Me.Shape12.Height = 0.075!
        Me.Shape12.Left = 7.338542!
        Me.Shape12.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape12.Name = "Shape12"
        Me.Shape12.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape12.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape12.Top = 0.25!
        Me.Shape12.Width = 0.0625!
        '
        'Shape13
        '
        Me.Shape13.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape13.Height = 0.075!
        Me.Shape13.Left = 7.463542!
        Me.Shape13.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape13.Name = "Shape13"
        Me.Shape13.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape13.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape13.Top = 0.125!
        Me.Shape13.Width = 0.0625!
        '
        'Shape1
        '
        Me.Shape1.Height = 0.5!
        Me.Shape1.Left = 1.276042!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape1.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape1.Top = 0.0625!
        Me.Shape1.Width = 6.3125!
        '
        'lblSubTitle
        '
        Me.lblSubTitle.Height = 0.2!
        Me.lblSubTitle.Left = 1.6875!
        Me.lblSubTitle.Name = "lblSubTitle"
        Me.lblSubTitle.Style = "font-size: 10pt; text-align: center; vertical-align: top"
        Me.lblSubTitle.Text = "SubTitle"
        Me.lblSubTitle.Top = 0.5625!
        Me.lblSubTitle.Width = 5.5625!
        '
        'Shape14
        '
        Me.Shape14.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Shape14.Height = 0.375!
        Me.Shape14.Left = 0.0625!
        Me.Shape14.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.Shape14.Name = "Shape14"
        Me.Shape14.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single))
        Me.Shape14.Top = 0.3125!
        Me.Shape14.Width = 8.75!
        '
        'Label6
        '
        Me.Label6.Height = 0.2!
        Me.Label6.HyperLink = Nothing
        Me.Label6.Left = 0.0625!
        Me.Label6.Name = "Label6"
        Me.Label6.Style = "text-align: left"
        Me.Label6.Text = "Code"
        Me.Label6.Top = 0.3125!
        Me.Label6.Width = 0.5!
        '
        'Label8
        '
        Me.Label8.Height = 0.2!
        Me.Label8.HyperLink = Nothing
        Me.Label8.Left = 0.5625!
        Me.Label8.Name = "Label8"
        Me.Label8.Style = ""
        Me.Label8.Text = "Product"
        Me.Label8.Top = 0.3125!
        Me.Label8.Width = 2.5!
        '
        'Line2
        '
        Me.Line2.Height = 0.0!
        Me.Line2.Left = 0.0625!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0.6875!
        Me.Line2.Width = 8.75!
        Me.Line2.X1 = 0.0625!
        Me.Line2.X2 = 8.8125!
        Me.Line2.Y1 = 0.6875!
        Me.Line2.Y2 = 0.6875!
        '
        'Line3
        '
        Me.Line3.Height = 0.0!
        Me.Line3.Left = 0.0625!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 0.3125!
        Me.Line3.Width = 8.75!
        Me.Line3.X1 = 0.0625!
        Me.Line3.X2 = 8.8125!
        Me.Line3.Y1 = 0.3125!
        Me.Line3.Y2 = 0.3125!
        '
        'lblTitlePerPage
        '
        Me.lblTitlePerPage.Height = 0.25!
        Me.lblTitlePerPage.HyperLink = Nothing
        Me.lblTitlePerPage.Left = 1.682292!
        Me.lblTitlePerPage.Name = "lblTitlePerPage"
        Me.lblTitlePerPage.Style = "font-size: 14.25pt; text-align: center"
        Me.lblTitlePerPage.Text = "Title"
        Me.lblTitlePerPage.Top = 0.0!
        Me.lblTitlePerPage.Visible = False
        Me.lblTitlePerPage.Width = 5.5!
        '
        'Label11
        '
        Me.Label11.Height = 0.375!
        Me.Label11.HyperLink = Nothing
        Me.Label11.Left = 7.5625!
        Me.Label11.Name = "Label11"
        Me.Label11.Style = "text-align: right"
        Me.Label11.Text = "Case Price"
        Me.Label11.Top = 0.3125!
        Me.Label11.Width = 0.4375!
        '
        'Label12
        '
        Me.Label12.Height = 0.2!
        Me.Label12.HyperLink = Nothing
        Me.Label12.Left = 3.0625!
        Me.Label12.Name = "Label12"
        Me.Label12.Style = ""
        Me.Label12.Text = "Vendor"
        Me.Label12.Top = 0.3125!
        Me.Label12.Width = 1.813!
        '
        'Label14
        '
        Me.Label14.Height = 0.2!
        Me.Label14.HyperLink = Nothing
        Me.Label14.Left = 8.125!
        Me.Label14.Name = "Label14"
        Me.Label14.Style = "text-align: right"
        Me.Label14.Text = "On Hand"
        Me.Label14.Top = 0.3125!
        Me.Label14.Width = 0.625!
        '
        'Label21
        '
        Me.Label21.Height = 0.375!
        Me.Label21.HyperLink = Nothing
        Me.Label21.Left = 6.875!
        Me.Label21.Name = "Label21"
        Me.Label21.Style = "text-align: right"
        Me.Label21.Text = "Case Size"
        Me.Label21.Top = 0.3125!
        Me.Label21.Width = 0.4375!
        '
        'Label22
        '
        Me.Label22.Height = 0.2!
        Me.Label22.HyperLink = Nothing
        Me.Label22.Left = 4.875!
        Me.Label22.Name = "Label22"
        Me.Label22.Style = "text-align: left"
        Me.Label22.Text = "SKU"
        Me.Label22.Top = 0.313!
        Me.Label22.Width = 1.0!
        '
        'lblSalesHeader
        '
        Me.lblSalesHeader.Height = 0.3125!
        Me.lblSalesHeader.HyperLink = Nothing
        Me.lblSalesHeader.Left = 6.0!
        Me.lblSalesHeader.Name = "lblSalesHeader"
        Me.lblSalesHeader.Style = "text-align: left"
        Me.lblSalesHeader.Text = "14 day sale"
        Me.lblSalesHeader.Top = 0.3125!
        Me.lblSalesHeader.Width = 0.8125!
        '
        'txtCode
        '
        Me.txtCode.Height = 0.2!
        Me.txtCode.Left = 0.0625!
        Me.txtCode.Name = "txtCode"
        Me.txtCode.Text = "Code"
        Me.txtCode.Top = 0.0!
        Me.txtCode.Width = 0.5!
        '
        'txtProduct
        '
        Me.txtProduct.Height = 0.2!
        Me.txtProduct.Left = 0.5625!
        Me.txtProduct.Name = "txtProduct"
        Me.txtProduct.Text = "Product"
        Me.txtProduct.Top = 0.0!
        Me.txtProduct.Width = 2.5!
        '
        'txtVendor
        '
        Me.txtVendor.Height = 0.2!
        Me.txtVendor.Left = 3.0625!
        Me.txtVendor.Name = "txtVendor"
        Me.txtVendor.Text = "Vendor"
        Me.txtVendor.Top = 0.0!
        Me.txtVendor.Width = 1.8125!
        '
        'txtPrice
        '
        Me.txtPrice.Height = 0.2!
        Me.txtPrice.Left = 7.416667!
        Me.txtPrice.Name = "txtPrice"
        Me.txtPrice.Style = "text-align: right"
        Me.txtPrice.Text = "Price"
        Me.txtPrice.Top = 0.0!
        Me.txtPrice.Width = 0.625!
        '
        'txtOnHand
        '
        Me.txtOnHand.Height = 0.2!
        Me.txtOnHand.Left = 8.1875!
        Me.txtOnHand.Name = "txtOnHand"
        Me.txtOnHand.Style = "text-align: right"
        Me.txtOnHand.Text = "On Hand"
        Me.txtOnHand.Top = 0.0!
        Me.txtOnHand.Width = 0.625!
        '
        'txtCaseSize
        '
        Me.txtCaseSize.Height = 0.2!
        Me.txtCaseSize.Left = 6.822917!
        Me.txtCaseSize.Name = "txtCaseSize"
        Me.txtCaseSize.Style = "text-align: right"
        Me.txtCaseSize.Text = "Price"
        Me.txtCaseSize.Top = 0.0!
        Me.txtCaseSize.Width = 0.5!
        '
        'txtSKU
        '
        Me.txtSKU.Height = 0.2!
        Me.txtSKU.Left = 4.875!
        Me.txtSKU.Name = "txtSKU"
        Me.txtSKU.Style = "text-align: left"
        Me.txtSKU.Text = "SKU"
        Me.txtSKU.Top = 0.0!
        Me.txtSKU.Width = 1.0!
        '
        'txtSales
        '
        Me.txtSales.Height = 0.2!
        Me.txtSales.Left = 6.010417!
        Me.txtSales.Name = "txtSales"
        Me.txtSales.Style = "text-align: left"
        Me.txtSales.Text = "14 day"
        Me.txtSales.Top = 0.0!
        Me.txtSales.Width = 0.5!
        '
        'lblSiteName
        '
        Me.lblSiteName.Height = 0.2!
        Me.lblSiteName.HyperLink = Nothing
        Me.lblSiteName.Left = 2.432292!
        Me.lblSiteName.Name = "lblSiteName"
        Me.lblSiteName.Style = "font-size: 8.25pt; text-align: center"
        Me.lblSiteName.Text = "Site Name"
        Me.lblSiteName.Top = 0.0625!
        Me.lblSiteName.Width = 4.0!
        '
        'Line1
        '
        Me.Line1.Height = 0.0!
        Me.Line1.Left = 0.0625!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.0625!
        Me.Line1.Width = 8.75!
        Me.Line1.X1 = 0.0625!
        Me.Line1.X2 = 8.8125!
        Me.Line1.Y1 = 0.0625!
        Me.Line1.Y2 = 0.0625!
        '
        'lblPage
        '
        Me.lblPage.Height = 0.2!
        Me.lblPage.HyperLink = Nothing
        Me.lblPage.Left = 7.8125!
        Me.lblPage.Name = "lblPage"
        Me.lblPage.Style = "font-size: 8.25pt; text-align: right"
        Me.lblPage.Text = "1"
        Me.lblPage.Top = 0.0625!
        Me.lblPage.Width = 0.6875!
        '
        'txtPageCount
        '
        Me.txtPageCount.Height = 0.2!
        Me.txtPageCount.Left = 8.5!
        Me.txtPageCount.Name = "txtPageCount"
        Me.txtPageCount.Style = "font-size: 8.25pt"
        Me.txtPageCount.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.PageCount
        Me.txtPageCount.Top = 0.0625!
        Me.txtPageCount.Width = 0.3125!
        '
        'lblPrintDate
        '
        Me.lblPrintDate.Height = 0.2!
        Me.lblPrintDate.HyperLink = Nothing
        Me.lblPrintDate.Left = 0.0625!
        Me.lblPrintDate.Name = "lblPrintDate"
        Me.lblPrintDate.Style = "font-size: 8.25pt; text-align: left"
        Me.lblPrintDate.Text = "Printed 12/31/2018"
        Me.lblPrintDate.Top = 0.0625!
        Me.lblPrintDate.Width = 1.125!
        '
        'lblTotalValue
        '
        Me.lblTotalValue.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.[Double]
        Me.lblTotalValue.Height = 0.2!
        Me.lblTotalValue.HyperLink = Nothing
        Me.lblTotalValue.Left = 0.0625!
        Me.lblTotalValue.Name = "lblTotalValue"
        Me.lblTotalValue.Style = "text-align: right; white-space: nowrap"
        Me.lblTotalValue.Text = "Ext. Price"
        Me.lblTotalValue.Top = 0.0625!
        Me.lblTotalValue.Width = 8.75!
        '
        'Label19
        '
        Me.Label19.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.[Double]
        Me.Label19.Height = 0.2!
        Me.Label19.HyperLink = Nothing
        Me.Label19.Left = 7.75!
        Me.Label19.Name = "Label19"
        Me.Label19.Style = "text-align: right; white-space: nowrap"
        Me.Label19.Text = ""
        Me.Label19.Top = 0.0625!
        Me.Label19.Width = 1.0625!
        '
        'rptINVVendorProductSales
        '
        Me.MasterReport = False
        Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Landscape
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 8.864583!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; f" & _
                    "ont-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bol" & _
                    "d; font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; f" & _
                    "ont-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSalesHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtProduct, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtVendor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPrice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOnHand, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCaseSize, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSKU, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalValue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    ''' <summary>
    ''' The sections are declared WithEvents so that the Handles clauses on the Format handlers bind
    ''' to them.
    ''' </summary>
    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
    Private lblTitle As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Shape2 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape3 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape4 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape5 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape8 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape11 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape12 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape13 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape1 As GrapeCity.ActiveReports.SectionReportModel.Shape
    ''' <summary>
    ''' Declared as a TextBox despite the lbl prefix. ReportHeader_Format sets its text and
    ''' visibility.
    ''' </summary>
    Private lblSubTitle As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private Shape14 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Label6 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label8 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblTitlePerPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label11 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label12 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label14 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label21 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label22 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Its text is replaced at ReportStart with either "14 day sale" or "Sales".
    ''' </summary>
    Private lblSalesHeader As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtCode As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtProduct As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtVendor As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPrice As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtOnHand As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtCaseSize As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtSKU As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtSales As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Its summary type fills in the total page count after the footer's "Page N of " text.
    ''' </summary>
    Private txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Emptied in the report footer, so the designer's "Ext. Price" text does not appear in the
    ''' output.
    ''' </summary>
    Private lblTotalValue As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label19 As GrapeCity.ActiveReports.SectionReportModel.Label
End Class
