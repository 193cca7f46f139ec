' Builds a section report of products that have a reorder quantity, showing on-hand quantity
' beside the reorder level and flagging rows that are below or near it. Products must be assigned
' before the report runs, because its setter creates the enumerator that FetchData advances one
' product per detail row. The InventoryLocations or Inventory setter loads the inventory product
' records that FetchData searches, and ReportStart gathers the accounts that Detail_Format passes
' to the on-hand calculation. Page headers and footers share a page counter that the footer
' advances.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document
Imports libLockdown
Public Class rptINVInventoryReorder
    Private _Products As ProductList
    Private _Product As Product
    Private _ProductEnumerator As ProductList.ProductsEnumerator
    Private _ProductAccounts As New AccountList
    Private _InventoryLocations As New FinancialEntityList
    Private _Inventory As FinancialEntity
    Private _InvProducts As New InventoryProductList
    Private _InvProduct As InventoryProduct

    Public Property Products As ProductList
        Get
            Return _Products
        End Get
        Set(value As ProductList)
            _Products = value
            ' The enumerator is created only here and never reset, so a second run needs Products
            ' assigned again.
            _ProductEnumerator = _Products.GetEnumerator
        End Set
    End Property
    Public Property InventoryLocations As FinancialEntityList
        Get
            Return _InventoryLocations
        End Get
        Set(value As FinancialEntityList)
            _InventoryLocations = value
            For Each loc As FinancialEntity In _InventoryLocations
                ' Each location adds its records to the same list, and FetchData later searches
                ' that list by product.
                _InvProducts.DBFind(False, InventoryProductList.DBFindEnum.ByInventoryID, loc.InventoryID)
            Next
        End Set
    End Property
    Public Property Inventory As FinancialEntity
        Get
            Return _Inventory
        End Get
        Set(value As FinancialEntity)
            _Inventory = value
            _InvProducts.DBFind(True, InventoryProductList.DBFindEnum.ByInventoryID, _Inventory.EntityID)
        End Set
    End Property

    Public Sub New()
        InitializeComponent()
    End Sub

    Private _iPageNumber As Long = 0
    Private _sTitle As String = ""
    Public Property Title As String
        Get
            Return _sTitle
        End Get
        Set(value As String)
            _sTitle = value
            ' The document name follows the title.
            Document.Name = value
        End Set
    End Property
    Private _sSubTitle As String = ""
    Public Property SubTitle As String
        Get
            Return _sSubTitle
        End Get
        Set(value As String)
            _sSubTitle = value
        End Set
    End Property
    Private Sub PageFooter_Format(sender As Object, e As EventArgs) Handles PageFooter.Format
        ' The counter goes up in the footer, so the first page's header still sees zero.
        _iPageNumber += 1
        Call ReportFooterSettings(lblSiteName)
        lblPage.Text = "Page " & _iPageNumber & " of "
        lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString
    End Sub
    Private Sub rptTransactions_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        _iPageNumber = 0
        Call FormatHeader(ReportHeader)
        Call FormatPageFooter(PageFooter)
        Call FormatPageHeader(PageHeader)

        ' Cleared first so a repeated run does not keep accounts from an earlier run; each
        ' location's accounts then go into the one list.
        _ProductAccounts.Clear()
        For Each loc As FinancialEntity In _InventoryLocations
            _ProductAccounts.DBFindInventoryAccounts(False, 0, loc.EntityID)
        Next
    End Sub
    Private Sub PageHeader_Format(sender As Object, e As EventArgs) Handles PageHeader.Format
        lblTitlePerPage.Text = _sTitle
        ' The first page always shows its header; later pages show it only when the user option
        ' allows.
        If _iPageNumber = 0 Then
            PageHeader.Visible = True
        Else
            PageHeader.Visible = GlobalSettings.UserOptions.ShowReportHeaderFooter("")
        End If
        ' The per-page title is only ever turned on here, from the second page onward, and is
        ' never hidden again.
        If _iPageNumber > 0 Then
            lblTitlePerPage.Visible = True
        End If
    End Sub

    Private Sub ReportHeader_Format(sender As Object, e As EventArgs) Handles ReportHeader.Format
        lblTitle.Text = _sTitle
        ' An empty subtitle hides its label rather than leaving a blank line.
        If _sSubTitle.Length > 0 Then
            lblSubTitle.Text = _sSubTitle
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False
        End If
    End Sub

    Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format
        If _Product IsNot Nothing And _InvProduct IsNot Nothing Then
            ' Products with a reorder quantity of zero or less are left off the report.
            If _InvProduct.QtyReorder > 0 Then
                Detail.Visible = True
                lblCode.Text = _Product.OrderCode
                lblProduct.Text = _Product.ShortDescription
                Dim iQtyOnHand As Integer
                iQtyOnHand = _Product.GetQtyOnHand(_ProductAccounts, _InventoryLocations, Now, True)
                lblQty.Text = iQtyOnHand
                lblReorder.Text = CStr(_InvProduct.QtyReorder)
                picBelowReorder.Visible = False
                picCloseToReorder.Visible = False
                ' The near-reorder band is ten percent above the level. With a reorder quantity of
                ' 20 the band ends at 22, so 19 on hand is below, 21 is close and 22 gets no flag.
                If iQtyOnHand < _InvProduct.QtyReorder Then
                    picBelowReorder.Visible = True
                ElseIf iQtyOnHand < (_InvProduct.QtyReorder + (_InvProduct.QtyReorder * 0.1)) Then
                    picCloseToReorder.Visible = True
                End If
            Else
                Detail.Visible = False
            End If
        ElseIf _Product IsNot Nothing Then
            ' A product not stocked at the locations is not listed.
            Detail.Visible = False
        End If
    End Sub
    Private Sub rptTransactions_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        If _ProductEnumerator.MoveNext() Then
            eArgs.EOF = False
            _Product = _ProductEnumerator.Current
            ' Find may return Nothing for a product with no record at these locations, and
            ' Detail_Format then hides the row.
            _InvProduct = _InvProducts.Find(InventoryProductList.FindEnum.ByProductID, _Product.ProductID)
        Else
            ' Setting EOF ends the detail rows, and clearing both fields leaves Detail_Format with
            ' nothing to show.
            eArgs.EOF = True
            _Product = Nothing
            _InvProduct = Nothing
        End If
    End Sub

    Private Sub ReportFooter_Format(sender As Object, e As EventArgs) Handles ReportFooter.Format

    End Sub
End Class
