' Lays out a product list with each product's order code, short description and stock location.
' The caller sets Inventories and Products before running the report. Inventories loads
' inventory-product records for each inventory into one shared list. For each detail row,
' FetchData steps through the products and looks up that product's inventory record. Detail_Format
' then writes these values into the row's labels, while the header and footer handlers fill in
' titles and page text.
Imports System.ComponentModel
Imports GrapeCity.ActiveReports
Imports libLockdown
Partial Public Class rptINVStockLocations

    Private _Products As ProductList
    Private _Product As Product
    Private _ProductEnumerator As ProductList.ProductsEnumerator
    Private _Inventories As FinancialEntityList
    Private _InvProducts As New InventoryProductList
    Private _InvProduct As InventoryProduct
    Private _iPageNumber As Long = 0
    Private _sTitle As String = ""
    Private _sSubTitle As String = ""

    Public Property Inventories As FinancialEntityList
        Get
            Return _Inventories
        End Get
        Set(value As FinancialEntityList)
            _Inventories = value
            ' Records for every inventory go into the single _InvProducts list that FetchData
            ' searches by product ID.
            For Each oInventory As FinancialEntity In _Inventories
                _InvProducts.DBFind(True, InventoryProductList.DBFindEnum.ByInventoryID, oInventory.EntityID)
            Next
        End Set
    End Property

    Public Property Products As ProductList
        Get
            Return _Products
        End Get
        Set(value As ProductList)
            _Products = value
            ' The enumerator is created only here, so Products must be set before the report runs;
            ' FetchData calls MoveNext on it without a null check.
            _ProductEnumerator = _Products.GetEnumerator
        End Set
    End Property

    Public Property Title As String
        Get
            Return _sTitle
        End Get
        Set(value As String)
            _sTitle = value
            [Document].Name = value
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

    Private Sub PageFooter_Format(sender As Object, e As EventArgs) Handles PageFooter.Format
        ' The counter is reset to 0 in ReportStart and rises once per footer, so the first page
        ' reads "Page 1".
        _iPageNumber += 1
        ReportFooterSettings(lblSiteName)
        lblPage.Text = "Page " & _iPageNumber & " of "
        lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString()
    End Sub

    Private Sub rptTransactions_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        _iPageNumber = 0
        FormatHeader(ReportHeader)
        FormatPageFooter(PageFooter)
        FormatPageHeader(PageHeader)
    End Sub

    Private Sub PageHeader_Format(sender As Object, e As EventArgs) Handles PageHeader.Format
        lblTitlePerPage.Text = _sTitle
        ' On the first page no footer has been formatted yet, so the counter is still 0 and the
        ' header always shows; later pages follow the user option.
        If _iPageNumber = 0 Then
            PageHeader.Visible = True
        Else
            PageHeader.Visible = Globals.GlobalSettings.UserOptions.ShowReportHeaderFooter()
        End If
        ' This turns the per-page title on from the second page onward; nothing here hides it
        ' again.
        If _iPageNumber > 0 Then lblTitlePerPage.Visible = True
    End Sub

    Private Sub ReportHeader_Format(sender As Object, e As EventArgs) Handles ReportHeader.Format
        lblTitle.Text = _sTitle
        ' An empty subtitle hides its label.
        If _sSubTitle.Length > 0 Then
            lblSubTitle.Text = _sSubTitle
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False
        End If
    End Sub

    Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format
        ' After the last fetch _Product is Nothing, so the labels are left unchanged.
        If Not _Product Is Nothing Then
            lblCode.Text = _Product.OrderCode
            lblProduct.Text = _Product.ShortDescription
            ' A product with no matching inventory record gets an empty location.
            If Not _InvProduct Is Nothing Then
                lblLocation.Text = _InvProduct.StockLocation
            Else
                lblLocation.Text = ""
            End If
        End If
    End Sub

    Private Sub rptTransactions_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        ' EOF False asks the report for another detail row; once the products run out, EOF True
        ' ends the rows and the current items are cleared.
        If _ProductEnumerator.MoveNext Then
            eArgs.EOF = False
            _Product = _ProductEnumerator.Current
            ' Only one inventory record is looked up per product, even when several inventories
            ' were loaded.
            _InvProduct = _InvProducts.Find(InventoryProductList.FindEnum.ByProductID, _Product.ProductID)
        Else
            eArgs.EOF = True
            _Product = Nothing
            _InvProduct = Nothing
        End If
    End Sub

    Public Sub New()
        MyBase.New()
        ''
        '' Required for Windows Form Designer support
        ''
        InitializeComponent()
        ''

    End Sub

End Class
