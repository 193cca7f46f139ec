' Prints one detail row per product with the quantities, wholesale and resident prices and tax
' that a set of invoice transactions recorded for that product, followed by grand totals. Setting
' Invoices loads the inventory detail rows for every transaction, and setting Products sorts the
' product list and takes the enumerator that FetchData walks through. Each Detail_Format filters
' the loaded rows to the current product, fills the labels and adds to running totals, which
' ReportFooter_Format prints and then resets. The layout properties hide labels and move them by
' copying positions, so their order matters: OrderBlanks must be set before Products for the
' stock-location sort, and before ShowBulkColumns if the bulk relocation is to be skipped.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Imports libLockdown

Partial Public Class rptINVCustInvoiceProducts
    Inherits SectionReport

#Region " Declarations "

    ''' <summary>
    ''' Holds the rows for all invoice transactions; Detail_Format narrows it to one product at a
    ''' time and removes the filter again.
    ''' </summary>
    Private _InvoiceDetails As New InventoryDetailList

    ''' <summary>
    ''' Running totals added per detail row and printed, then zeroed, in ReportFooter_Format.
    ''' </summary>
    Private _TotalPrice As Long
    Private _TotalTax As Long
    Private _TotalQty As Long
    Private _TotalResPrice As Integer

    Private _Products As ProductList
    Private _Product As Product
    ''' <summary>
    ''' Taken in the Products setter and advanced by FetchData; _Product is the current row, or
    ''' Nothing once the list is exhausted.
    ''' </summary>
    Private _ProductEnumerator As ProductList.ProductsEnumerator

    Private _CustomerName As String

    Private _WholesaleVisible As Boolean = True
    Private _ShowBulkColumns As Boolean = False
    Private _ShowOrderBlanks As Boolean = False
    Private _UnitReport As Boolean = False
    ''' <summary>
    ''' Toggled after each visible row in order-blank mode, so rows alternate light grey and white.
    ''' </summary>
    Private Shade As Boolean
    Private _TaxColumnVisible As Boolean = True

    ''' <summary>
    ''' Incremented in the page footer, so the first page header is formatted while this is still
    ''' zero.
    ''' </summary>
    Private _iPageNumber As Long = 0
    Private _sTitle As String = ""
    Private _sSubTitle As String = ""

#End Region

#Region " Properties "
    Public Property UnitReport() As Boolean
        Get
            Return _UnitReport
        End Get
        Set(ByVal Value As Boolean)
            _UnitReport = Value
        End Set
    End Property

    Public Property WholesaleVisible() As Boolean
        Get
            Return _WholesaleVisible
        End Get
        Set(ByVal Value As Boolean)
            ' Once order blanks are on, wholesale settings are ignored; OrderBlanks sets this to
            ' True just before turning its flag on.
            If _ShowOrderBlanks Then Exit Property
            _WholesaleVisible = Value

            lblWholesaleHDR1.Visible = _WholesaleVisible
            lblWholesaleHDR2.Visible = _WholesaleVisible
            lblWholesaleHDR3.Visible = _WholesaleVisible
            lblPrice.Visible = _WholesaleVisible
            lblExtendedPrice.Visible = _WholesaleVisible
        End Set
    End Property

    Public Property ShowBulkColumns() As Boolean
        Get
            Return _ShowBulkColumns

        End Get
        Set(ByVal value As Boolean)
            _ShowBulkColumns = value

            ' Only True changes the layout; False stores the flag but leaves visibility and
            ' positions as they were.
            If _ShowBulkColumns Then
                lblResidentHDR.Visible = Not _ShowBulkColumns
                lblResPriceHDR.Visible = Not _ShowBulkColumns
                lblResTTLHDR.Visible = Not _ShowBulkColumns
                lblResPrice.Visible = Not _ShowBulkColumns
                lblResExtendedPrice.Visible = Not _ShowBulkColumns
                lblResTotalAmount.Visible = Not _ShowBulkColumns

                lblSalesUnit.Visible = _ShowBulkColumns
                lblSalesUnitHDR.Visible = _ShowBulkColumns

                If Not _ShowOrderBlanks Then
                    lblBlank.Visible = Not _ShowBulkColumns

                    ' Quantity and wholesale labels move into the hidden resident columns.
                    ' lblTotalQty takes lblTotalAmount's position before lblTotalAmount itself
                    ' moves, so the two lines must stay in this order.
                    lblQtyHDR.Location = lblWholesaleHDR3.Location
                    lblQty.Location = lblExtendedPrice.Location

                    lblWholesaleHDR1.Location = lblResidentHDR.Location
                    lblWholesaleHDR2.Location = lblResPriceHDR.Location

                    lblWholesaleHDR3.Location = lblResTTLHDR.Location
                    lblExtendedPrice.Location = lblResExtendedPrice.Location

                    lblPrice.Location = lblResPrice.Location
                    lblTotalQty.Location = lblTotalAmount.Location
                    lblTotalAmount.Location = lblResTotalAmount.Location

                    lblSalesPiecesHDR.Visible = _ShowBulkColumns
                    lblPieces.Visible = _ShowBulkColumns
                End If
            End If
        End Set
    End Property

    Public Property OrderBlanks() As Boolean
        Get
            Return _ShowOrderBlanks
        End Get
        Set(ByVal Value As Boolean)
            ' Called before the flag is set because the WholesaleVisible setter exits once
            ' _ShowOrderBlanks is true.
            WholesaleVisible = True
            _ShowOrderBlanks = Value
            If _ShowOrderBlanks Then
                TaxColumnVisible = Not _ShowOrderBlanks
                lblTaxHDR.Visible = Not _ShowOrderBlanks
                lblBlank.Visible = _ShowOrderBlanks
                lblWholesaleHDR1.Visible = False
                lblWholesaleHDR2.Visible = False
                lblPrice.Visible = False

                ' Each label copies a position before the label it copies from is moved, for
                ' example lblSalesUnitHDR takes lblWholesaleHDR3's spot and only then does
                ' lblWholesaleHDR3 move to lblResPriceHDR.
                lblSalesUnit.Location = lblExtendedPrice.Location
                lblSalesUnitHDR.Location = lblWholesaleHDR3.Location
                lblWholesaleHDR3.Location = lblResPriceHDR.Location
                lblExtendedPrice.Location = lblResPrice.Location

                ' Total amount sits 0.625 report units left of the resident total position, and
                ' the product column widens by 0.5 to fill the freed space.
                lblTotalAmount.Location = New Drawing.PointF(lblResTotalAmount.Location.X - 0.625, lblResTotalAmount.Location.Y)

                lblProduct.Size = New Drawing.SizeF(lblProduct.Size.Width + 0.5, lblProduct.Size.Height)

                'replace tax with order blank
                lblQty.Location = lblResExtendedPrice.Location
                lblQtyHDR.Location = lblResTTLHDR.Location
                lblTotalQty.Location = lblResTotalAmount.Location
            End If
        End Set
    End Property
    Public Property TaxColumnVisible() As Boolean
        Get
            Return _TaxColumnVisible
        End Get
        Set(ByVal Value As Boolean)
            'the tax column has no role for order blanks
            If _ShowOrderBlanks Then Value = False
            _TaxColumnVisible = Value
            lblTaxHDR.Visible = Value
            lblTax.Visible = Value
            lblTotalTax.Visible = Value
        End Set
    End Property

    Public Property CustomerName() As String
        Get
            Return _CustomerName
        End Get
        Set(ByVal Value As String)
            _CustomerName = Value
        End Set
    End Property

    Public Property Invoices() As TransactionList
        Get
            Return _Invoices
        End Get
        Set(ByVal Value As TransactionList)
            _Invoices = Value

            ' Cleared first so that rows loaded by an earlier assignment do not stay in the list.
            _InvoiceDetails.Clear()

            'Pick up all inventory rows for the transactions on the invoice
            For Each _Invoice As Transaction In _Invoices
                _InvoiceDetails.DBFind(False, InventoryDetailList.DBFindEnum.ByTransactionID, _Invoice.TransactionID)
            Next
        End Set
    End Property

    Private _Invoices As TransactionList

    Public Property Products() As ProductList
        Get
            Return _Products
        End Get
        Set(ByVal Value As ProductList)
            _Products = Value
            ' The sort is chosen from _ShowOrderBlanks at the time of assignment, so OrderBlanks
            ' must already be set. The enumerator is taken while the sort is active, and only then
            ' is the filter removed.
            If _ShowOrderBlanks Then
                _Products.ActivateFilter("", "StockLocation ASC", DataViewRowState.CurrentRows)
            Else
                _Products.ActivateFilter("", "OrderCode ASC", DataViewRowState.CurrentRows)
            End If

            _ProductEnumerator = _Products.GetLockedEnumerator
            _Products.DeactivateFilter()
        End Set
    End Property

    Public Property Title() As String
        Get
            Return _sTitle
        End Get
        Set(ByVal Value As String)
            _sTitle = Value
            ' The document name follows the title as well.
            Document.Name = Value
        End Set
    End Property

    Public Property SubTitle() As String
        Get
            Return _sSubTitle
        End Get
        Set(ByVal Value As String)
            _sSubTitle = Value
        End Set
    End Property

#End Region

#Region " Events "

    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter.Format

        _iPageNumber += 1

        ReportFooterSettings(lblSiteName)

        lblPage.Text = "Page " & _iPageNumber & " of "

        lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString

    End Sub

    Private Sub rptTransactions_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart

        ' Reset so that running the report again restarts the page numbering.
        _iPageNumber = 0

        FormatHeader(Me.ReportHeader)

        FormatPageFooter(Me.PageFooter)

        FormatPageHeader(Me.PageHeader)

    End Sub

    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format

        lblTitlePerPage.Text = _sTitle

        ' The first page always shows its header; later pages follow the user option.
        If _iPageNumber = 0 Then
            PageHeader.Visible = True
        Else
            PageHeader.Visible = GlobalSettings.UserOptions.ShowReportHeaderFooter()
        End If

        If _iPageNumber > 0 Then
            lblTitlePerPage.Visible = True
        End If

    End Sub

    Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader.Format
        lblTitle.Text = _sTitle
        lblCustomerName.Text = _CustomerName

        If _sSubTitle.Length > 0 Then
            lblSubTitle.Text = _sSubTitle
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False
        End If
    End Sub

    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        If _Product IsNot Nothing Then
            Dim iSubTTL As Long, iWholeSaleTTL As Long, iTaxTTL, iQty, iResidentPrice As Long, iResidentSubTotal As Integer, iResidentTaxTotal As Integer, iResidentTotal As Integer

            ' Totals for this product come back through the reference arguments. The filter is
            ' then activated so that Count and the loop below see only this product's rows.
            _InvoiceDetails.GetWholesaleTotals("ProductID = " & _Product.ProductID, iSubTTL, iWholeSaleTTL, iTaxTTL, iQty, True)
            _InvoiceDetails.GetResidentTotals("ProductID = " & _Product.ProductID, iResidentPrice, iResidentSubTotal, iResidentTaxTotal, iResidentTotal, True)
            _InvoiceDetails.ActivateFilter("ProductID = " & _Product.ProductID)

            ' A product with no rows on these invoices is hidden, so only invoiced products print.
            If _InvoiceDetails.Count <> 0 Then
                If _ShowOrderBlanks Then
                    If Shade Then
                        Detail.BackColor = Drawing.Color.FromArgb(240, 240, 240)
                    Else
                        Detail.BackColor = Drawing.Color.White
                    End If
                    Shade = Not Shade
                End If

                Detail.Visible = True

                lblSalesUnit.Text = ProductUnits.DisplayUnitType(_Product.SalesUnit)

                lblCode.Text = _Product.OrderCode

                lblProduct.Text = _Product.ShortDescription

                lblQty.Text = iQty

                ' Pieces are the pieces per sales unit times the quantity, for example 12 × 3 =
                ' 36.
                lblPieces.Text = _Product.PiecesSold * iQty

                ' Ends as the last nonzero VendorPrice among the filtered rows, or 0 if every row
                ' has zero.
                Dim CheckPrice As Integer = 0
                For Each det As InventoryDetail In _InvoiceDetails
                    If det.VendorPrice <> 0 Then
                        CheckPrice = det.VendorPrice
                    End If
                Next

                ' A unit report with bulk columns shows the price per piece using integer
                ' division, for example 1250 \ 12 = 104. A PiecesSold of zero raises
                ' DivideByZeroException.
                If _UnitReport And _ShowBulkColumns Then
                    lblPrice.Text = MoneyFormat(CheckPrice \ _Product.PiecesSold)
                Else
                    lblPrice.Text = MoneyFormat(CheckPrice)
                End If

                lblExtendedPrice.Text = MoneyFormat(iSubTTL)
                lblTax.Text = MoneyFormat(iTaxTTL)

                ' The resident unit price comes from the first filtered row, and both resident
                ' cells stay blank when the resident subtotal is zero.
                If iResidentSubTotal <> 0 Then
                    If _UnitReport And _ShowBulkColumns Then
                        lblResPrice.Text = MoneyFormat(_InvoiceDetails.Item(0).ResidentPrice \ _Product.PiecesSold)
                    Else
                        lblResPrice.Text = MoneyFormat(_InvoiceDetails.Item(0).ResidentPrice)
                    End If

                    lblResExtendedPrice.Text = MoneyFormat(iResidentSubTotal)

                Else
                    lblResPrice.Text = ""
                    lblResExtendedPrice.Text = ""
                End If

                _TotalPrice += iSubTTL
                _TotalTax += iTaxTTL
                _TotalQty += iQty
                _TotalResPrice += iResidentSubTotal

            Else
                Detail.Visible = False
            End If

            ' Cleared so that later calls on the list see all rows again.
            _InvoiceDetails.DeactivateFilter()
        End If
    End Sub

    Private Sub rptTransactions_FetchData(ByVal sender As Object, ByVal eArgs As FetchEventArgs) Handles Me.FetchData
        ' Each True from MoveNext produces one Detail section. EOF ends the report and leaves
        ' _Product as Nothing, so Detail_Format does nothing.
        If _ProductEnumerator.MoveNext() Then
            eArgs.EOF = False
            _Product = _ProductEnumerator.Current
        Else
            eArgs.EOF = True
            _Product = Nothing
        End If

    End Sub

    Private Sub ReportFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportFooter.Format
        ' Totals for hidden columns are blanked rather than printed.
        If _WholesaleVisible Then
            lblTotalAmount.Text = MoneyFormat(_TotalPrice)
        Else
            lblTotalAmount.Text = ""
        End If
        If _TaxColumnVisible Then
            lblTotalTax.Text = MoneyFormat(_TotalTax)
        Else
            lblTotalTax.Text = ""
        End If
        lblTotalQty.Text = CStr(_TotalQty)

        If _TotalResPrice <> 0 Then
            lblResTotalAmount.Text = MoneyFormat(_TotalResPrice)
        Else
            lblResTotalAmount.Text = ""
        End If

        ' Zeroed after printing so that a second run of the same instance starts its totals from
        ' zero.
        _TotalPrice = 0
        _TotalTax = 0
        _TotalQty = 0
        _TotalResPrice = 0
    End Sub

#End Region

End Class
