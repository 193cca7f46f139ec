' Builds a sales report for one customer, with one detail row per site product group. Setting
' Invoices loads the sale detail lines of every transaction and the full product list. ReportStart
' resets the running totals and orders the site product groups by PrintPriority. FetchData then
' steps through those groups, and for each group Detail_Format totals the loaded detail lines
' whose products belong to it. Those sums add into running totals that the report footer prints,
' and ReportEnd removes the group filter that ReportStart applied.
Imports GrapeCity.ActiveReports
Imports libLockdown
Imports GrapeCity.ActiveReports.Document.Section


Public Class rptINVCustGroupSales
    ''' <summary>
    ''' Holds the group for the current detail row, as set by FetchData. It becomes Nothing once the
    ''' enumerator runs out.
    ''' </summary>
    Private _ProductGroup As ProductGroup
    Private _GroupEnumerator As ProductGroupList.ProductGroupsEnumerator

    Private _InvoiceDetails As New libLockdown.InventoryDetailList
    Private _Invoices As libLockdown.TransactionList

    Private _NumOrders As Long

    Private _OrderSubtotal As Long
    Private _OrderResSubtotal As Integer
    Private _OrderTaxes As Long
    Private _OrderTotal As Long
    Private _OrderItemCount As Long

    Private _CustomerName As String

    Private _WholesaleVisible As Boolean = True

    ''' <summary>
    ''' The setter also hides the wholesale header and detail labels. ReportFooter_Format reads the
    ''' stored flag to blank the footer subtotal.
    ''' </summary>
    Public Property WholesaleVisible As Boolean
        Set(value As Boolean)
            _WholesaleVisible = value
            lblWholesaleHDR1.Visible = value
            lblWholesaleHDR2.Visible = value
            lblSubtotal.Visible = value
        End Set
        Get
            Return _WholesaleVisible
        End Get
    End Property

    Private Products As New ProductList
    Private _TaxColumnVisible As Boolean = True
    ''' <summary>
    ''' Works like WholesaleVisible but for the tax column. The footer tax amount is blanked when
    ''' this is False.
    ''' </summary>
    Public Property TaxColumnVisible As Boolean
        Set(value As Boolean)
            _TaxColumnVisible = value
            lblTaxHDR.Visible = value
            lblTaxHDR2.Visible = value
            lblTax.Visible = value
        End Set
        Get
            Return _TaxColumnVisible
        End Get
    End Property

    Public Property CustomerName As String
        Set(value As String)
            _CustomerName = value
        End Set
        Get
            Return _CustomerName
        End Get
    End Property
    Public Property Invoices As libLockdown.TransactionList
        Set(value As libLockdown.TransactionList)
            _Invoices = value
            ' Each transaction's sale detail lines are looked up by TransactionID into this one
            ' shared list. The list is cleared first, so a second assignment starts from an empty
            ' list.
            _InvoiceDetails.Clear()
            For Each Order As libLockdown.Transaction In _Invoices

                _InvoiceDetails.DBFind(False, InventoryDetailList.DBFindEnum.InventorySaleDetailsByTransactionID, Order.TransactionID)
            Next

            ' All products are loaded once here and narrowed to one group at a time in
            ' Detail_Format.
            Products.DBFind(True, ProductList.DBFindEnum.All, 0)
        End Set
        Get
            Return _Invoices
        End Get
    End Property

    ''' <summary>
    ''' Counted up by PageFooter_Format and reset to zero in ReportStart.
    ''' </summary>
    Private _iPageNumber As Long = 0
    Private _sTitle As String = ""
    Private _sSubTitle As String = ""
    Public Property Title() As String
        Set(ByVal value As String)
            _sTitle = value
            Me.Document.Name = value
        End Set
        Get
            Return _sTitle
        End Get
    End Property
    Public Property SubTitle() As String
        Set(ByVal value As String)
            _sSubTitle = value
        End Set
        Get
            Return _sSubTitle
        End Get
    End Property

    Public Sub New()

        ' Required for Windows Form Designer support
        InitializeComponent()


    End Sub

    Private Sub PageFooter_Format(sender As Object, e As EventArgs) Handles PageFooter.Format

        ' Incremented before the text is built, so the first page footer reads "Page 1 of ".
        _iPageNumber += 1

        ReportFooterSettings(lblSiteName)
        ReportFooterSettings(lblSiteName)
        lblPage.Text = "Page " & _iPageNumber & " of "
        lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString
    End Sub
    Private Sub rptTransactions_ReportStart(sender As Object, e As EventArgs) Handles MyBase.ReportStart
        _NumOrders = 0
        _iPageNumber = 0
        _OrderSubtotal = 0
        _OrderResSubtotal = 0
        _OrderTaxes = 0
        _OrderTotal = 0
        _OrderItemCount = 0
        FormatHeader(ReportHeader)
        FormatPageFooter(PageFooter)
        FormatPageHeader(PageHeader)

        ' The filter is applied before GetEnumerator, so FetchData visits the groups in ascending
        ' PrintPriority.
        GlobalSettings.SiteProductGroups.ActivateFilter("", "PrintPriority ASC", DataViewRowState.CurrentRows)
        _GroupEnumerator = GlobalSettings.SiteProductGroups.GetEnumerator
    End Sub

    Private Sub PageHeader_Format(sender As Object, e As EventArgs) Handles PageHeader.Format
        lblTitlePerPage.Text = _sTitle

        ' The counter is still zero on the first page, where the report header already shows the
        ' title. The per-page title is only turned on from the second page.
        If _iPageNumber > 0 Then
            lblTitlePerPage.Visible = True
        End If
    End Sub
    Private Sub ReportHeader_Format(sender As Object, e As EventArgs) Handles ReportHeader.Format
        lblTitle.Text = _sTitle
        lblCustomerName.Text = _CustomerName
        ' An empty subtitle hides its label instead of leaving a blank line.
        If _sSubTitle.Length > 0 Then
            lblSubTitle.Text = _sSubTitle
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False
        End If


    End Sub


    Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format
        ' Nothing here means FetchData signalled the end of the data, so no row is filled.
        If _ProductGroup Is Nothing Then
        Else

            Dim lSubtotal As Long, lWholesaleTax As Long, lWholesaleTotal As Long, lQty As Long
            Dim lResSubtotal As Integer, lTax As Integer, lTotal As Integer, lResQty As Integer
            lblName.Text = _ProductGroup.Name

            ' For a group with GroupID 5, the filter is "GroupID = 5". The product IDs that remain
            ' then build the IN list that both totals queries use.
            Products.ActivateFilter("GroupID = " & _ProductGroup.GroupID, "", DataViewRowState.CurrentRows)

            ' Only the subtotal and quantity are taken from the wholesale totals. The resident
            ' call below supplies the resident subtotal, tax and total.
            _InvoiceDetails.GetWholesaleTotals("ProductID IN " & Products.MakeListString, lSubtotal, lWholesaleTax, lWholesaleTotal, lQty, True)
            _InvoiceDetails.GetResidentTotals("ProductID IN " & Products.MakeListString, lResSubtotal, lTax, lTotal, lResQty, True)


            lblSubtotal.Text = modGeneral.MoneyFormat(lSubtotal)
            lblResSubtotal.Text = modGeneral.MoneyFormat(lResSubtotal)
            lblTax.Text = modGeneral.MoneyFormat(lTax)
            lblTotal.Text = modGeneral.MoneyFormat(lTotal)
            lblItemCount.Text = lQty

            ' These running totals are only added to here and are shown in the report footer.
            ' ReportStart resets them, along with _NumOrders and the page number.
            _OrderSubtotal += lSubtotal
            _OrderTaxes += lTax
            _OrderTotal += lTotal
            _OrderItemCount += lQty
            _OrderResSubtotal += lResSubtotal

            ' Goes up once for each product group row that is formatted.
            _NumOrders += 1
        End If
    End Sub

    Private Sub rptTransactions_FetchData(sender As Object, eArgs As FetchEventArgs) Handles MyBase.FetchData
        ' Each successful MoveNext yields one detail row. Setting EOF to True ends the detail
        ' section.
        If _GroupEnumerator.MoveNext Then
            eArgs.EOF = False
            _ProductGroup = _GroupEnumerator.Current
        Else
            eArgs.EOF = True
            _ProductGroup = Nothing
        End If
    End Sub

    Private Sub ReportFooter_Format(sender As Object, e As EventArgs) Handles ReportFooter.Format
        ' Removes any filter left active on the detail list before the grand totals are shown.
        _InvoiceDetails.DeactivateFilter()
        ' When the column is hidden, the footer amount is set to an empty string rather than a
        ' formatted zero.
        If _WholesaleVisible Then
            lblSubTotalAmount.Text = modGeneral.MoneyFormat(_OrderSubtotal)
        Else
            lblSubTotalAmount.Text = ""
        End If

        If _TaxColumnVisible Then
            lblTaxAmount.Text = modGeneral.MoneyFormat(_OrderTaxes)
        Else
            lblTaxAmount.Text = ""
        End If
        lblResTotal.Text = modGeneral.MoneyFormat(_OrderResSubtotal)
        lblTotalAmount.Text = modGeneral.MoneyFormat(_OrderTotal)
        lblItemCountTotal.Text = _OrderItemCount
    End Sub
    Private Sub rptINVGroupSales_ReportEnd(sender As Object, e As EventArgs) Handles MyBase.ReportEnd
        ' Undoes the PrintPriority filter set in ReportStart on the shared site product group
        ' list.
        GlobalSettings.SiteProductGroups.DeactivateFilter()
    End Sub


End Class
