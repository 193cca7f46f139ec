' Prints one detail row per site product group, in PrintPriority order, with that group's
' subtotal, tax, total and item count taken from InvoiceDetails, then grand totals in the report
' footer. ReportStart decides whether tax is shown, resets the running totals, sorts the shared
' SiteProductGroups list and takes its enumerator. FetchData advances that enumerator once per
' row, and Detail_Format adds the current group's figures to the running totals. ReportEnd removes
' the product-group filter. InvoiceDetails must be set before the report runs.
Imports libLockdown
Imports libLockdown.Globals

Public Class rptINVGroupSales

    Private _ProductGroup As ProductGroup
    Private _GroupEnumerator As ProductGroupList.ProductGroupsEnumerator
    ''' <summary>
    ''' Turns True when any price list referenced by InvoiceDetails is taxable. It drives the tax
    ''' column label, each row's tax label and the footer tax amount.
    ''' </summary>
    Private _ShowTax As Boolean = False

    Private _TotalAmount As Long
    Private _NumOrders As Long
    ''' <summary>
    ''' Running sums over detail rows; they are zeroed in ReportStart and written out in
    ''' ReportFooter_Format.
    ''' </summary>
    Private _OrderSubtotal As Long
    Private _OrderTaxes As Long
    Private _OrderTotal As Long

    Private _OrderItemCount As Long

    Public Property InvoiceDetails As InvoiceDetailList

    Private _iPageNumber As Long = 0

    Public Property Title() As String
        Get
            Return _sTitle
        End Get
        Set(ByVal Value As String)
            _sTitle = Value
            ' Keeps the document name in step with the title.
            Document.Name = Value
        End Set
    End Property

    Private _sTitle As String = ""

    Public Property SubTitle As String

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub PageFooter_Format(sender As Object, e As EventArgs) Handles PageFooter.Format
        ' Counts once per footer, so the first page shows "Page 1". PageHeader_Format runs before
        ' this, so it still sees 0 on the first page.
        _iPageNumber += 1

        ReportFooterSettings(lblSiteName)

        lblPage.Text = "Page " & _iPageNumber & " of "

        lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString()

    End Sub

    Private Sub rptTransactions_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart

        Dim oPriceList As New PriceListList

        ' Loads only the price lists whose IDs occur in the invoice details. If list A is untaxed
        ' and list B is taxed, _ShowTax becomes True.
        oPriceList.DBFind(True, PriceListList.DBFindEnum.ByIDList, InvoiceDetails.BuildUniqueIDList(InvoiceDetailList.BuildListTypeEnum.PriceListID), True)
        For Each oInv As PriceList In oPriceList
            _ShowTax = _ShowTax OrElse oInv.IsTaxable
        Next

        _NumOrders = 0
        _TotalAmount = 0
        _OrderSubtotal = 0
        _OrderTaxes = 0
        _OrderTotal = 0
        _OrderItemCount = 0
        _iPageNumber = 0

        FormatHeader(ReportHeader)

        FormatPageFooter(PageFooter)

        FormatPageHeader(PageHeader)

        Label13.Visible = _ShowTax

        GlobalSettings.SiteProductGroups.ActivateFilter("", "PrintPriority ASC", System.Data.DataViewRowState.CurrentRows)

        _GroupEnumerator = GlobalSettings.SiteProductGroups.GetEnumerator

    End Sub

    Private Sub PageHeader_Format(sender As Object, e As EventArgs) Handles PageHeader.Format
        lblTitlePerPage.Text = _sTitle

        ' The first page header is always shown; later ones follow the user option.
        If _iPageNumber = 0 Then
            PageHeader.Visible = True
        Else
            PageHeader.Visible = GlobalSettings.UserOptions.ShowReportHeaderFooter()
        End If

        If _iPageNumber > 0 Then
            lblTitlePerPage.Visible = True
        End If
    End Sub

    Private Sub ReportHeader_Format(sender As Object, e As EventArgs) Handles ReportHeader.Format
        lblTitle.Text = _sTitle
        If Not String.IsNullOrEmpty(SubTitle) Then
            lblSubTitle.Text = SubTitle
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False
        End If
    End Sub

    Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format

        ' _ProductGroup is Nothing once FetchData has run out of groups, so no row values are set.
        If _ProductGroup Is Nothing = False Then

            lblName.Text = _ProductGroup.Name

            Dim oSubTotal As Long
            Dim oTax As Long
            Dim oTotal As Long
            Dim oItemCount As Long
            ' For group 7 the filter is "ProductGroupID = 7", and the four locals are filled with
            ' that group's figures.
            InvoiceDetails.GetTotals("ProductGroupID = " & _ProductGroup.GroupID, 0, oSubTotal, oTax, oTotal, oItemCount, True, False)

            lblSubtotal.Text = MoneyFormat(oSubTotal)

            lblTax.Text = MoneyFormat(oTax)

            lblTax.Visible = _ShowTax

            lblTotal.Text = MoneyFormat(oTotal)

            lblItemCount.Text = oItemCount

            _TotalAmount += oTotal

            _OrderSubtotal += oSubTotal
            _OrderTaxes += oTax
            _OrderTotal += oTotal

            _OrderItemCount += oItemCount

            _NumOrders += 1

        End If

    End Sub

    Private Sub rptTransactions_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData

        ' Each successful MoveNext yields one detail row; EOF ends the detail section.
        If _GroupEnumerator.MoveNext Then
            eArgs.EOF = False
            _ProductGroup = _GroupEnumerator.Current
        Else
            eArgs.EOF = True
            _ProductGroup = Nothing
        End If

    End Sub


    Private Sub ReportFooter_Format(sender As Object, e As EventArgs) Handles ReportFooter.Format

        InvoiceDetails.DeactivateFilter()


        lblSubTotalAmount.Text = MoneyFormat(_OrderSubtotal)
        ' The tax total stays blank when no taxable price list was found.
        lblTaxAmount.Text = If(_ShowTax, MoneyFormat(_OrderTaxes), String.Empty)
        lblTotalAmount.Text = MoneyFormat(_OrderTotal)
        lblItemCountTotal.Text = _OrderItemCount

    End Sub

    Private Sub rptINVGroupSales_ReportEnd(sender As Object, e As EventArgs) Handles Me.ReportEnd
        ' Has to be done here. Change it on pageheader_format and you have a PageHeader problem all pages are getting the first page Title
        GlobalSettings.SiteProductGroups.DeactivateFilter()
    End Sub
End Class
