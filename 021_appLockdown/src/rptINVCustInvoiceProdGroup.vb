' Builds a customer invoice report grouped by product group: each detail row is one product, with
' its quantities and wholesale, tax and resident amounts summed over the sale details of all the
' supplied invoices. The Invoices setter loads the sale details, product groups and products, and
' creates the group enumerator that FetchData walks, so Invoices must be set before the report
' runs. FetchData supplies the rows unbound, one product at a time, group by group. Detail_Format
' adds each row's amounts into running report and group totals. The group and report footers print
' those totals and then zero them.
Option Explicit On

Imports GrapeCity.ActiveReports
Imports System.Drawing.Printing
Imports libLockdown
Imports libLockdown.Globals

Public Class rptINVCustInvoiceProdGroup

    ''' <summary>
    ''' Running totals for the whole report. Detail_Format adds to them, and ReportFooter_Format
    ''' prints them and then resets them.
    ''' </summary>
    Private _InvoiceDetails As New InventoryDetailList, _TotalPrice As Long, _TotalTax As Long, _TotalQty As Long, _TotalResPrice As Integer
    ''' <summary>
    ''' Running totals for the current group, reset by GroupFooter1_Format. _LastGroupID holds the
    ''' last group written to the GroupID field and starts at -1.
    ''' </summary>
    Private _GroupTotalPrice As Long, _GroupTotalTax As Long, _GroupTotalQty As Long, _GroupTotalResPrice As Long, _Invoices As TransactionList,
        _LastGroupID As Object = -1

    ''' <summary>
    ''' The group enumerator is created in the Invoices setter. _FirstGroupProcessed keeps the first
    ''' group header from forcing a page break.
    ''' </summary>
    Private _ProductGroups As New ProductGroupList, _ProductGroup As ProductGroup, _ProductGroupEnumerator As ProductGroupList.ProductGroupsEnumerator,
        _LastGroupProcessed As Boolean = False, _FirstGroupProcessed As Boolean = False

    Private _Products As New ProductList, _Product As Product, _ProductEnumerator As ProductList.ProductsEnumerator, _WholesaleVisible As Boolean = True,
        _TaxColumnVisible As Boolean = True

    Private _CustomerName As String

    Public Property CustomerName() As String
        Get
            Return _CustomerName
        End Get
        Set(ByVal Value As String)
            _CustomerName = Value
        End Set
    End Property

    Public Property WholesaleVisible() As Boolean
        Get
            Return _WholesaleVisible
        End Get
        Set(ByVal Value As Boolean)
            ' Hides or shows the wholesale header and detail labels here. The group and report
            ' footers blank their wholesale totals on their own by reading _WholesaleVisible.
            _WholesaleVisible = Value

            lblWholesaleHDR1.Visible = Value
            lblWholesaleHDR2.Visible = Value
            lblWholesaleHDR3.Visible = Value
            lblPrice.Visible = Value
            lblExtendedPrice.Visible = Value
        End Set
    End Property

    Public Property TaxColumnVisible() As Boolean
        Get
            Return _TaxColumnVisible
        End Get
        Set(ByVal Value As Boolean)
            _TaxColumnVisible = Value

            lblTaxHDR.Visible = Value
            lblTax.Visible = Value
            lblGroupTax.Visible = Value
        End Set
    End Property

	Public Property Invoices() As TransactionList
		Get
			Return _Invoices
		End Get
		Set(ByVal value As TransactionList)
			Dim oTransaction As Transaction

			_Invoices = value

			' Clears the details left from a previous assignment before loading the sale details
			' of each transaction in the list.
			_InvoiceDetails.Clear()

			For Each oTransaction In _Invoices
				_InvoiceDetails.DBFind(False, InventoryDetailList.DBFindEnum.InventorySaleDetailsByTransactionID, oTransaction.TransactionID)
			Next

			_ProductGroups.DBFind(ProductGroupList.DBFindEnum.All, 0)

			' FetchData advances this enumerator, so it must exist before the first FetchData
			' call.
			_ProductGroupEnumerator = _ProductGroups.GetEnumerator()

			_Products.DBFind(True, ProductList.DBFindEnum.AllProducts, 0)
		End Set
	End Property

	Private _sTitle As String = ""
	Public Property Title() As String
        Get
            Return _sTitle
        End Get
        Set(ByVal value As String)
            _sTitle = value

			' The title also becomes the document name.
			Document.Name = value
		End Set
    End Property

    Private _sSubTitle As String = ""
    Public Property SubTitle() As String
        Get
            Return _sSubTitle
        End Get
        Set(ByVal value As String)
            _sSubTitle = value
        End Set
    End Property

    Private _iPageNumber As Long = 0
    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As EventArgs) Handles PageFooter.Format

        ' Counts each formatted footer, so the first page shows 1.
        _iPageNumber += 1

        ReportFooterSettings(lblSiteName)

        lblPage.Text = "Page " & _iPageNumber & " of "

        lblPrintDate.Text = "Printed " & Today.ToShortDateString

    End Sub

    Private Sub rptTransactions_ReportStart(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.ReportStart

        ' Resets the counter so a rerun of the report numbers its pages from 1 again.
        _iPageNumber = 0

        FormatHeader(ReportHeader)
        FormatPageFooter(PageFooter)
        FormatPageHeader(PageHeader)

        _LastGroupProcessed = False

        ' Orders the product groups by PrintPriority ascending.
        _ProductGroups.ActivateFilter("", "PrintPriority ASC", DataViewRowState.CurrentRows)

    End Sub

    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As EventArgs) Handles PageHeader.Format

        lblTitlePerPage.Text = _sTitle

        ' The counter is still 0 while the first page header formats, because the footer
        ' increments it later. So the header always shows on page one, and on later pages only
        ' when the user option allows it.
        If _iPageNumber = 0 Then
            PageHeader.Visible = True
        Else
            PageHeader.Visible = GlobalSettings.UserOptions.ShowReportHeaderFooter()
        End If

        If _iPageNumber > 0 Then
            lblTitlePerPage.Visible = True
        End If

    End Sub

    Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As EventArgs) Handles ReportHeader.Format

        lblTitle.Text = _sTitle

        lblCustomerName.Text = _CustomerName

        If _sSubTitle.Length > 0 Then
            lblSubTitle.Text = _sSubTitle
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False
        End If

    End Sub

    Private Sub Detail_Format(ByVal sender As Object, ByVal e As EventArgs) Handles Detail.Format

        Dim oInvoiceDetail As InventoryDetail

        If _ProductGroup Is Nothing Then Exit Sub
        If _Product Is Nothing Then Exit Sub

        Dim lWholesalePrice As Long, lTax As Long, lTotal As Long, lQty As Long, iResTotal As Integer,
            iResTax As Integer, iResQty As Integer, iResPrice As Integer

        ' Both totals calls use the same ProductID filter string. The wholesale call yields price,
        ' tax, total and quantity, and the resident call yields total, tax, quantity and price.
        _InvoiceDetails.GetWholesaleTotals("ProductID = " & _Product.ProductID, lWholesalePrice, lTax, lTotal, lQty, True)
        _InvoiceDetails.GetResidentTotals("ProductID = " & _Product.ProductID, iResTotal, iResTax, iResQty, iResPrice, True)

        ' Filters the detail list to this product so the loop below reads only its lines.
        ' DeactivateFilter at the end restores the full list.
        _InvoiceDetails.ActivateFilter("ProductID = " & _Product.ProductID, "", DataViewRowState.CurrentRows)

        ' A nonzero quantity counts as True. Products with no sales produce a hidden row and add
        ' nothing to the totals.
        If lQty Then

            Detail.Visible = True

            lblCode.Text = _Product.OrderCode
            lblProduct.Text = _Product.ShortDescription
            lblQty.Text = CStr(lQty)

            Dim iPrice As Integer = 0

            ' Keeps the last nonzero VendorPrice. For example, with lines priced 150, 0 and 175,
            ' the unit price shown is 175.
            For Each oInvoiceDetail In _InvoiceDetails
                If oInvoiceDetail.VendorPrice Then iPrice = oInvoiceDetail.VendorPrice
            Next

            lblPrice.Text = MoneyFormat(iPrice)
            lblExtendedPrice.Text = MoneyFormat(lWholesalePrice)
            lblTax.Text = MoneyFormat(lTax)

            If iResTotal Then
                ' Shows the resident unit price of the first filtered line. The extended amount is
                ' the summed resident total.
                lblResPrice.Text = MoneyFormat(_InvoiceDetails(0).ResidentPrice)
                lblResExtendedPrice.Text = MoneyFormat(iResTotal)
            Else
                lblResPrice.Text = ""
                lblResExtendedPrice.Text = ""
            End If

            _TotalPrice += lWholesalePrice
            _TotalTax += lTax
            _TotalQty += lQty
            _TotalResPrice += iResTotal

            _GroupTotalPrice += lWholesalePrice
            _GroupTotalTax += lTax
            _GroupTotalQty += lQty
            _GroupTotalResPrice += iResTotal

        Else
            Detail.Visible = False
        End If

        _InvoiceDetails.DeactivateFilter()

    End Sub

    Private Sub rptTransactions_FetchData(ByVal sender As Object, ByVal eArgs As FetchEventArgs) Handles MyBase.FetchData

        ' The product enumerator is Nothing only before the first fetch, so this branch opens the
        ' first product group.
        If _ProductEnumerator Is Nothing Then

            ' With no groups at all, the report ends at once with EOF.
            If Not _ProductGroupEnumerator.MoveNext() Then
                eArgs.EOF = True
                _LastGroupProcessed = True
                Exit Sub
            End If

            _ProductGroup = _ProductGroupEnumerator.Current

            _FirstGroupProcessed = True
            eArgs.EOF = False

            _Products.ActivateFilter("GroupID = " & _ProductGroup.GroupID, "OrderCode ASC", DataViewRowState.CurrentRows)
            ' Takes the enumerator while the GroupID filter is active. The filter is then removed,
            ' and the enumerator is kept.
            _ProductEnumerator = _Products.GetLockedEnumerator()
            _Products.DeactivateFilter()

        End If

        Dim bFound As Boolean = False

        If _ProductEnumerator.MoveNext Then

            _Product = _ProductEnumerator.Current

            eArgs.EOF = False

        Else

            ' The current group has no more products. This loop moves to the next group that has
            ' any, so groups without products get no header or footer. When the groups run out,
            ' the report ends with EOF.
            Do Until bFound

                If Not _ProductGroupEnumerator.MoveNext Then
                    eArgs.EOF = True
                    _LastGroupProcessed = True
                    Exit Sub
                End If

                _ProductGroup = _ProductGroupEnumerator.Current

                _Products.ActivateFilter("GroupID = " & _ProductGroup.GroupID, "OrderCode ASC", DataViewRowState.CurrentRows)

                eArgs.EOF = False

                If _Products.Count > 0 Then

                    _ProductEnumerator = _Products.GetLockedEnumerator()

                    _ProductEnumerator.MoveNext()

                    _Product = _ProductEnumerator.Current

                    _Products.DeactivateFilter()

                    bFound = True

                End If

            Loop

        End If

        ' Writes GroupID only when the group changes. The first product of each new group
        ' therefore sets the field that this class adds in DataInitialize.
        If _LastGroupID <> _Product.GroupID Then
            _LastGroupID = _Product.GroupID
            Fields("GroupID").Value = _Product.GroupID
        End If

    End Sub

    Private Sub ReportFooter_Format(ByVal sender As Object, ByVal e As EventArgs) Handles ReportFooter.Format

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

        ' A zero resident total prints blank instead of a formatted zero.
        If _TotalResPrice Then
            lblResTotalAmount.Text = MoneyFormat(_TotalResPrice)
        Else
            lblResTotalAmount.Text = ""
        End If

        ' Zeroing after printing keeps totals from carrying into a rerun of the report.
        _TotalPrice = 0
        _TotalTax = 0
        _TotalQty = 0
        _TotalResPrice = 0
    End Sub

    Private Sub GroupHeader1_Format(sender As Object, e As EventArgs) Handles GroupHeader1.Format

        If _ProductGroup Is Nothing Then Exit Sub

        ' The first group's header stays on the current page. Every later group header sets
        ' NewPage Before, so each later group starts on a new page.
        If _FirstGroupProcessed Then
            _FirstGroupProcessed = False
        Else
            GroupHeader1.NewPage = GrapeCity.ActiveReports.SectionReportModel.NewPage.Before
        End If

        lblGroupName.Text = _ProductGroup.Name

    End Sub

    Private Sub GroupFooter1_Format(ByVal sender As Object, ByVal e As EventArgs) Handles GroupFooter1.Format
        lblGroupQty.Text = CStr(_GroupTotalQty)

        If _WholesaleVisible Then
            lblGroupWholeSubTTL.Text = MoneyFormat(_GroupTotalPrice)
        Else
            lblGroupWholeSubTTL.Text = ""
        End If

        If _TaxColumnVisible Then
            lblGroupTax.Text = MoneyFormat(_GroupTotalTax)
        Else
            lblGroupTax.Text = ""
        End If

        ' Unlike the report footer, the resident subtotal prints even when it is zero.
        lblGroupResSubTTL.Text = MoneyFormat(_GroupTotalResPrice)

        ' Resets the group totals so the next group starts from zero.
        _GroupTotalPrice = 0
        _GroupTotalTax = 0
        _GroupTotalQty = 0
        _GroupTotalResPrice = 0
    End Sub

    Private Sub rptINVCustInvoiceProdGroups_DataInitialize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.DataInitialize
        ' Registers the unbound GroupID field that FetchData fills as each new group begins.
        Fields.Add("GroupID")
    End Sub

End Class
