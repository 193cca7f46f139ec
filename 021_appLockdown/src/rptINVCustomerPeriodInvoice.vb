' Builds a per-customer period invoice as a GrapeCity section report. ReportStart loads customer
' details, contacts, price lists and product prices in bulk, covering every customer in Customers.
' FetchData then steps a locked enumerator over Customers, narrows CustomerInvoices to that
' customer and reloads the inventory lines for those invoices. Detail_Format reads this shared
' state to choose the remit contact and total each invoice, using wholesale, resident or
' per-product tax rules, and then fills the labels. The page footer numbers pages from a counter
' kept in the class.
Imports System.Collections.Generic
Imports GrapeCity.ActiveReports.Document.Section
Imports libLockdown
Imports System.IO

''' <summary>
''' One invoice page per customer. Each FetchData call advances to the next customer, and
''' Detail_Format totals that customer's invoices for the period. Customers and CustomerInvoices
''' must both be set before the report runs.
''' </summary>
Public Class rptINVCustomerPeriodInvoice
    Inherits GrapeCity.ActiveReports.SectionReport

#Region "Member Variables"
    ''' <summary>
    ''' Kept so ReportStart can build one entity ID list covering every customer for the bulk
    ''' lookups.
    ''' </summary>
    Private _Customers As libLockdown.FinancialEntityList
    ''' <summary>
    ''' Advanced once per FetchData call. Its Current becomes _Customer.
    ''' </summary>
    Private _CustomerEnumerator As libLockdown.FinancialEntityList.EntityEnumerator
    ''' <summary>
    ''' The customer Detail_Format is printing. It is Nothing before the first fetch and after the
    ''' last.
    ''' </summary>
    Private _Customer As libLockdown.FinancialEntity
    ''' <summary>
    ''' Refilled for each customer in FetchData by two DBFind calls, one for sale details and one
    ''' for credit transaction IDs. Detail_Format then filters it invoice by invoice.
    ''' </summary>
    Private _InventoryDetails As New libLockdown.InventoryDetailList
    ''' <summary>
    ''' Loaded once in ReportStart for all customers and searched by ID in Detail_Format.
    ''' </summary>
    Private _PriceLists As New libLockdown.PriceListList
    Private _CustomerDetails As New libLockdown.CustomerDetailList
    ''' <summary>
    ''' Searched per sale line by product ID and the customer's price list ID in the hybrid branch
    ''' of Detail_Format.
    ''' </summary>
    Private _ProductPrices As New libLockdown.ProductPriceList
    ''' <summary>
    ''' Looked up by the customer detail's RemitContactID when choosing where payment is sent.
    ''' </summary>
    Private _CustomerContacts As New libLockdown.ContactList
#End Region

#Region "Properties"
    ''' <summary>
    ''' StartDate and EndDate only appear in the period text. Nothing in this class filters invoices
    ''' by them.
    ''' </summary>
    Public Property StartDate As Date
    Public Property EndDate As Date
    Public Property Customers() As libLockdown.FinancialEntityList
        Get
            Return _Customers
        End Get
        Set(value As libLockdown.FinancialEntityList)
            _Customers = value
            ' The enumerator is created here and nowhere else, so assigning Customers is what arms
            ' FetchData; without it the first MoveNext has no enumerator to call.
            _CustomerEnumerator = _Customers.GetLockedEnumerator
        End Set
    End Property
    ''' <summary>
    ''' Must already hold the invoices of every customer in Customers. FetchData only narrows it by
    ''' PrimaryEntityID and never loads it.
    ''' </summary>
    Public Property CustomerInvoices As libLockdown.TransactionList
    ''' <summary>
    ''' Counts PageFooter format events, so it holds the number of the page being finished.
    ''' </summary>
    Private _iPageNumber As Long = 0
    Private _sTitle As String = ""
    Public Property Title() As String
        Get
            Return _sTitle
        End Get
        Set(ByVal Value As String)
            _sTitle = Value
            ' The document name follows the title.
            MyBase.Document.Name = Value
        End Set
    End Property
    ''' <summary>
    ''' ReportHeader_Format reads SubTitle.Length, so it needs a value before that section formats.
    ''' An empty string hides the subtitle.
    ''' </summary>
    Public Property SubTitle As String
#End Region

#Region "Methods"
    ''' <summary>
    ''' Only builds the layout. No data is touched until ReportStart.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by Windows Form Designer.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Runs once per page, which is why a plain counter gives the current page number.
    ''' </summary>
    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As EventArgs) Handles PageFooter.Format
        ' The counter is reset in ReportStart. The "of " text is completed by txtPageCount, whose
        ' summary type fills in the page count.
        _iPageNumber += 1

        ReportFooterSettings(lblSiteName)

        lblPage.Text = "Page " & _iPageNumber & " of "
        ' Uses today's date, not a date from the invoice period.
        lblPrintDate.Text = "Printed " & System.DateTime.Today.ToShortDateString

    End Sub

    ''' <summary>
    ''' Runs once before the first FetchData, so the lookups it loads are shared by every customer's
    ''' Detail_Format.
    ''' </summary>
    Private Sub rptTransactions_ReportStart(sender As Object, e As EventArgs) Handles MyBase.ReportStart
        ' Reset here so that running the same instance again starts at page 1.
        _iPageNumber = 0
        FormatHeader(ReportHeader)
        FormatPageFooter(PageFooter)
        FormatPageHeader(PageHeader)
        ' The order of these loads matters. Price lists are found by the IDs on the customer
        ' details, and product prices by the IDs of those price lists.
        CustomerInvoices.LoadDetailList() 'Pull all the transaction details (CA119 #1811)
        ' Both lookups use the same ID string built from all customers, so each runs as one query
        ' rather than one per customer.
        _CustomerDetails.DBFind(libLockdown.CustomerDetailList.DBFindEnum.ByEntityIDList, _Customers.BuildEntityIDListString)
        _CustomerContacts.DBFind(libLockdown.ContactList.DBFindEnum.EntityIDList, _Customers.BuildEntityIDListString)
        _PriceLists.DBFind(PriceListList.DBFindEnum.ByIDList, _CustomerDetails.BuildList(libLockdown.CustomerDetailList.BuildListEnum.PriceListID))
        _ProductPrices.DBFind(libLockdown.ProductPriceList.DBFindEnum.ByPriceListIDList, _PriceLists.BuildList(libLockdown.PriceListList.BuildListEnum.PriceListID))
    End Sub

    Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As EventArgs) Handles ReportHeader.Format
        lblTitle.Text = _sTitle
        ' An empty subtitle hides the label instead of printing an empty line.
        If SubTitle.Length > 0 Then
            lblSubTitle.Text = SubTitle
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Runs once per customer fetched. Money is totalled in Long values that go through
    ''' MoneyFormat, and only the hybrid branch works in Double before rounding.
    ''' </summary>
    Private Sub Detail_Format(ByVal sender As Object, ByVal e As EventArgs) Handles Detail.Format
        Dim bIsTaxRemit As Boolean = False
        Dim bIsWholesaleOnInvoice As Boolean = True
        ' These three grand totals hold the subtotal, the tax and the tax-inclusive total, each
        ' summed across all of the customer's invoices.
        Dim DetailGrandTotal As Long
        Dim DetailGrandTaxTotal As Long
        Dim DetailGrandTotalTotal As Long
        ' After the last customer FetchData sets _Customer to Nothing, so the section formats with
        ' nothing to print.
        If _Customer Is Nothing Then Exit Sub

        ' Both logo sources require shared folders to be allowed and a logo path to be set. A path
        ' that is a valid image is loaded from the file; otherwise the logo is read from the
        ' shared document store using the configured priority.
        If GlobalSettings.StationConfig.AllowSharedFolders AndAlso
        GlobalSettings.UserOptions.InvoiceLogoPath("") <> "" AndAlso IsValidImage(GlobalSettings.UserOptions.InvoiceLogoPath("")) Then
            ' The picture keeps its image between Detail formats, so the file is read only while
            ' no image is loaded yet.
            If picInvoiceLogo.Image Is Nothing Then
                picInvoiceLogo.Image = Image.FromFile(GlobalSettings.UserOptions.InvoiceLogoPath(""))
            End If
        ElseIf picInvoiceLogo.Image Is Nothing AndAlso GlobalSettings.StationConfig.AllowSharedFolders AndAlso
        GlobalSettings.UserOptions.InvoiceLogoPath("") <> "" Then
            ' The stream is read only when the configured path is not a valid image.
            Dim sImage As Stream = SharedDocument.GetDataByNameAndTypeAndPriority(SharedDocument.GenericTemplateFileNames.InvoiceLogoImage, SharedDocument.FileTypes.GenericTemplate, GlobalSettings.UserOptions.InvoiceLogoPathPriority)
            If IsValidImage(sImage) Then
                picInvoiceLogo.Image = Image.FromStream(sImage)
            End If
        End If
        ' May be Nothing when the customer has no detail row. Every later use checks for this or
        ' depends on PriceList.
        Dim CustomerDetail As CustomerDetail = _CustomerDetails.Find(_Customer.EntityID)
        Dim PriceList As PriceList = Nothing
        If CustomerDetail IsNot Nothing Then
            ' PriceList is set only when CustomerDetail exists. The hybrid branch below relies on
            ' this when it calls CustomerDetail methods.
            PriceList = _PriceLists.Find(PriceListList.FindEnum.ByID, CustomerDetail.PriceListID)
        End If
        lblCustomerName.Text = _Customer.DisplayName
        Dim RemitTo As Contact
        'Check the transaction and first see if a contact is selected.  If it's not, then remit to the site
        If CustomerDetail Is Nothing OrElse CustomerDetail.RemitContactID < 0 Then
            RemitTo = GlobalSettings.Site.GetPrimaryContact
        Else
            RemitTo = _CustomerContacts.Find(CustomerDetail.RemitContactID)
            If RemitTo Is Nothing Then
                RemitTo = GlobalSettings.Site.GetPrimaryContact 'Otherwise get the site primary.  
            End If
        End If
        ' With neither a remit contact nor a site primary contact, the headline falls back to the
        ' site name and the remit block is hidden.
        If RemitTo Is Nothing Then
            lblSiteInvoice.Text = GlobalSettings.Site.Name
            lblRemitLabel.Visible = False
            lblRemitAddress.Visible = False
        Else
            lblSiteInvoice.Text = RemitTo.DisplayName
            lblRemitLabel.Visible = True
            lblRemitAddress.Visible = True
            lblRemitAddress.Text = RemitTo.DisplayName & vbCrLf & RemitTo.DisplayMultiLineBusAddr(True, False, False)
        End If
        ' With no customer detail, tax stays hidden and wholesale totals are used.
        If Not CustomerDetail Is Nothing Then
            bIsTaxRemit = CustomerDetail.IsTaxRemit
            bIsWholesaleOnInvoice = CustomerDetail.IsWholesaleOnInvoice
        End If

        DetailGrandTotal = 0
        DetailGrandTaxTotal = 0
        DetailGrandTotalTotal = 0
        ' Each invoice is totalled separately and then added to the grand totals below.
        For Each tempCustomerInvoice In CustomerInvoices
            ' These are passed by position to the totals methods. The first feeds the subtotal,
            ' the second feeds the tax line, and the third feeds the tax-inclusive total.
            Dim DetailSubTotal As Long = 0
            Dim DetailTaxTotal As Long = 0
            Dim DetailTotal As Long = 0
            ' Also passed to the totals methods, so it must match the filter that is actually
            ' active.
            Dim DetailCriteria As String = String.Format("TransactionID = {0} AND Type = 5", tempCustomerInvoice.TransactionID)
            ' The filter is reset for every invoice. Type 5 rows are tried first, and Type 4 rows
            ' are used only when no Type 5 rows exist. DetailCriteria keeps whichever one matched,
            ' for the totals call.
            _InventoryDetails.DeactivateFilter()
            _InventoryDetails.ActivateFilter(DetailCriteria, "", DataViewRowState.CurrentRows)
            If _InventoryDetails.Count = 0 Then
                _InventoryDetails.DeactivateFilter()
                DetailCriteria = String.Format("TransactionID = {0} AND Type = 4", tempCustomerInvoice.TransactionID)
                _InventoryDetails.ActivateFilter(DetailCriteria, "", DataViewRowState.CurrentRows)
            End If
            ' Picks one of three totalling rules per invoice. With no customer detail, PriceList
            ' stays Nothing and wholesale totals apply. With a taxable price list, resident totals
            ' apply. Otherwise each line is priced on its own.
            If PriceList Is Nothing OrElse bIsWholesaleOnInvoice Then
                _InventoryDetails.GetWholesaleTotals(DetailCriteria, DetailSubTotal, DetailTaxTotal, DetailTotal, 0, True)
            Else
                If PriceList.IsTaxable Then
                    _InventoryDetails.GetResidentTotals(DetailCriteria, DetailSubTotal, DetailTaxTotal, DetailTotal, 0, True)
                Else
                    ' Sale lines are summed here as Doubles. Lines of other types go straight into
                    ' the Long totals.
                    Dim ItemSubtotal As Double = 0
                    Dim ItemTaxTotal As Double = 0
                    'Going with plain numbers for the totals.  This is a hybrid.
                    For Each tempInvoiceDetailItem In _InventoryDetails
                        ' Only inventory sale lines get per-product tax handling.
                        If tempInvoiceDetailItem.Type = InventoryDetail.InventoryDetailType.InventorySale Then
                            ' The third accumulator takes the resident total amount as is; only
                            ' the subtotal and tax are split out below.
                            DetailTotal += tempInvoiceDetailItem.ResidentTotalAmount
                            Dim WebBasePrice As Double = 0
                            Dim WebTax1 As Double = 0
                            Dim WebTax2 As Double = 0
                            Dim WebTax3 As Double = 0
                            Dim WebTax4 As Double = 0

                            Dim BasePrice As Double = 0
                            Dim Tax1 As Double = 0
                            Dim Tax2 As Double = 0
                            Dim Tax3 As Double = 0
                            Dim Tax4 As Double = 0
                            ' Found by the line's product within the customer's price list. When
                            ' nothing is found, the line is counted untaxed.
                            Dim ProductPrice As ProductPrice = _ProductPrices.Find(ProductPriceList.FindEnum.ByProductIDAndPriceList, tempInvoiceDetailItem.ProductID, PriceList.PriceListID)
                            ' Collect invoices are tested against the web tax flags and the web
                            ' base-price split; other invoices use the regular flags and split.
                            If ProductPrice Is Nothing Then
                                ' For example, a resident price of 4 with quantity 3 adds 12 to
                                ' the subtotal and nothing to tax.
                                ItemSubtotal += tempInvoiceDetailItem.ResidentPrice * tempInvoiceDetailItem.QtyOrdered
                            ElseIf tempCustomerInvoice.Detail.IsCollect Then
                                If ProductPrice.WebTaxable OrElse ProductPrice.WebTaxable2 OrElse ProductPrice.WebTaxable3 OrElse ProductPrice.WebTaxable4 Then
                                    ' The tax-exempt part goes straight into the subtotal. Only
                                    ' the remainder is split. For example, with price 10, exempt
                                    ' amount 2 and quantity 3, the subtotal gets 6 and 24 is
                                    ' passed to the split. The first split output joins the
                                    ' subtotal and the other four join the tax.
                                    ItemSubtotal += tempInvoiceDetailItem.QtyOrdered * ProductPrice.TaxExemptAmount
                                    ' The amount passed already includes quantity, so the outputs
                                    ' are line totals, not unit amounts. CustomerDetail is not
                                    ' Nothing here because PriceList was found through it.
                                    CustomerDetail.GetBasePriceWeb(ProductPrice, (tempInvoiceDetailItem.ResidentPrice - ProductPrice.TaxExemptAmount) * tempInvoiceDetailItem.QtyOrdered, 0, 0, 0, 0, WebBasePrice, WebTax1, WebTax2, WebTax3, WebTax4)
                                    ItemSubtotal += WebBasePrice
                                    ItemTaxTotal += WebTax1 + WebTax2 + WebTax3 + WebTax4
                                Else
                                    ' A product with none of the four web tax flags set counts
                                    ' fully in the subtotal.
                                    ItemSubtotal += tempInvoiceDetailItem.ResidentPrice * tempInvoiceDetailItem.QtyOrdered
                                End If
                            Else
                                ' Same test as the collect branch, using the regular tax flags.
                                If ProductPrice.IsTaxable OrElse ProductPrice.IsTaxable2 OrElse ProductPrice.IsTaxable3 OrElse ProductPrice.IsTaxable4 Then
                                    ItemSubtotal += tempInvoiceDetailItem.QtyOrdered * ProductPrice.TaxExemptAmount
                                    ' Same shape as the web split: exempt part first, then the
                                    ' remaining line amount is split into base and four taxes.
                                    CustomerDetail.GetBasePrice(ProductPrice, (tempInvoiceDetailItem.ResidentPrice - ProductPrice.TaxExemptAmount) * tempInvoiceDetailItem.QtyOrdered, 0, 0, 0, 0, BasePrice, Tax1, Tax2, Tax3, Tax4)
                                    ItemSubtotal += BasePrice
                                    ItemTaxTotal += Tax1 + Tax2 + Tax3 + Tax4
                                Else
                                    ' A product with none of the four regular tax flags set counts
                                    ' fully in the subtotal.
                                    ItemSubtotal += tempInvoiceDetailItem.ResidentPrice * tempInvoiceDetailItem.QtyOrdered
                                End If
                            End If
                        Else
                            ' Lines other than accounts receivable count at vendor price in both
                            ' the subtotal and the total, with no tax.
                            DetailSubTotal += tempInvoiceDetailItem.VendorPrice * tempInvoiceDetailItem.QtyOrdered
                            DetailTotal += tempInvoiceDetailItem.VendorPrice * tempInvoiceDetailItem.QtyOrdered
                        End If
                    Next tempInvoiceDetailItem
                    ' Rounding happens once per invoice, after the doubles are summed. CLng rounds
                    ' halves to even, so 2.5 becomes 2 and 3.5 becomes 4.
                    DetailSubTotal += CLng(ItemSubtotal)
                    ' Tax is rounded apart from the subtotal. For example, a subtotal of 2.5 and
                    ' tax of 2.5 give 2 and 2, so the two add to 4 even though their unrounded sum
                    ' is 5.
                    DetailTaxTotal += CLng(ItemTaxTotal)
                End If
            End If

            ' Totals from every branch are added the same way, so one customer can mix wholesale,
            ' resident and hybrid invoices.
            DetailGrandTotal += DetailSubTotal
            DetailGrandTaxTotal += DetailTaxTotal
            DetailGrandTotalTotal += DetailTotal
        Next tempCustomerInvoice

        ' Replaces the comment box's design text with the period line alone.
        lblComment.Text = "Invoicing period " & StartDate.ToShortDateString & " to " & EndDate.ToShortDateString
        ' Only tax-remit customers see the tax line and a tax-inclusive total. For everyone else
        ' the total due equals the subtotal.
        If bIsTaxRemit Then
            ' The tax label and amount are shown together, and the total switches to the
            ' tax-inclusive sum.
            lblTaxAmount.Visible = True
            lblTaxLabel.Visible = True
            lblTaxAmount.Text = MoneyFormat(DetailGrandTaxTotal)
            lblTotalAmount.Text = MoneyFormat(DetailGrandTotalTotal)
        Else
            lblTaxAmount.Visible = False
            lblTaxLabel.Visible = False
            lblTotalAmount.Text = MoneyFormat(DetailGrandTotal)
        End If
        ' The subtotal is shown in every case, whatever the tax setting.
        lblSubtotal.Text = MoneyFormat(DetailGrandTotal)
        ' This is the print date, not a date from the invoicing period.
        lblDate.Text = Now.ToShortDateString
        ' Clears design-time text so that none of it prints on the invoice.
        lblReference.Text = ""
        ' The designer already hides this label, so the single space is never seen.
        lblUser.Text = " "
        ' A negative subtotal means credits outweighed invoices, so the total is labelled as a
        ' credit.
        If DetailGrandTotal < 0 Then
            lblPayTotalLabel.Text = "Total Credit:"
        Else
            lblPayTotalLabel.Text = "Pay This Total:"
        End If
    End Sub

    ''' <summary>
    ''' Setting EOF to False makes the report format another Detail section for this customer.
    ''' Setting it to True ends the run.
    ''' </summary>
    Private Sub rptTransactions_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles MyBase.FetchData
        If _CustomerEnumerator.MoveNext Then
            eArgs.EOF = False
            _Customer = _CustomerEnumerator.Current
            ' The list is cleared first so lines from the previous customer are not carried into
            ' this one.
            _InventoryDetails.Clear()
            ' Cleared first so the new customer filter replaces the previous one instead of
            ' combining with it.
            CustomerInvoices.DeactivateFilter()
            ' The invoice filter left active here is what Detail_Format iterates, so each page
            ' sees only this customer's invoices.
            CustomerInvoices.ActivateFilter("PrimaryEntityID = " & _Customer.EntityID, "", DataViewRowState.CurrentRows)
            ' The ID list is built after the filter is set, so only this customer's invoice lines
            ' are loaded.
            _InventoryDetails.DBFind(True, InventoryDetailList.DBFindEnum.InventorySaleDetailsByTransactionIDInList, CustomerInvoices.BuildTransactionIDList)
            _InventoryDetails.DBFind(False, libLockdown.InventoryDetailList.DBFindEnum.FindByCreditTransactionIDs, CustomerInvoices.BuildTransactionIDList)
        Else
            eArgs.EOF = True
            _Customer = Nothing
            ' Leaves no lines behind once all customers have been printed.
            _InventoryDetails.Clear()
        End If
    End Sub
#End Region

#Region "Designer"

    ''' <summary>
    ''' Declared WithEvents so the Handles clauses above can bind to the section Format events.
    ''' </summary>
    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
    Private lblSubTitle As GrapeCity.ActiveReports.SectionReportModel.Label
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
    Private lblTitlePerPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Shape23 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape24 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape22 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape15 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape21 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Shape18 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private lblTotalAmount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Shape19 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Label12 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Holds only the invoicing period line set in Detail_Format.
    ''' </summary>
    Private lblComment As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label13 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label15 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label21 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTaxLabel As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Its text switches between the pay and credit wording depending on the sign of the subtotal.
    ''' </summary>
    Private lblPayTotalLabel As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label23 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label18 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label17 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label16 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Shape20 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Line4 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line5 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Shape14 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line6 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line7 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lbl27 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTaxAmount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSubtotal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblReference As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblUser As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label26 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Filled with the customer's display name on each Detail format.
    ''' </summary>
    Private lblCustomerName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Shape25 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private lblRemitLabel As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblRemitAddress As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' The headline shows the remit contact's name, or the site name when no contact is found.
    ''' </summary>
    Private lblSiteInvoice As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label27 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Has no image at design time. Detail_Format loads it from a file or from the shared document
    ''' store.
    ''' </summary>
    Private picInvoiceLogo As GrapeCity.ActiveReports.SectionReportModel.Picture
    Private lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Its PageCount summary fills in the total number of pages, which completes the text of
    ''' lblPage.
    ''' </summary>
    Private txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' The design text here is replaced with today's date on every page.
    ''' </summary>
    Private lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptINVCustomerPeriodInvoice))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.lblSubTitle = New GrapeCity.ActiveReports.SectionReportModel.Label()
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
        Me.lblTitlePerPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Shape23 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape24 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape22 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape15 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape21 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Shape18 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.lblTotalAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Shape19 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Label12 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblComment = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label13 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label15 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label21 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTaxLabel = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPayTotalLabel = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label23 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label18 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label17 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label16 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Shape20 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Line4 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line5 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Shape14 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line6 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line7 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lbl27 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTaxAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSubtotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblReference = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblUser = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label26 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCustomerName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Shape25 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.lblRemitLabel = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblRemitAddress = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSiteInvoice = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label27 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.picInvoiceLogo = New GrapeCity.ActiveReports.SectionReportModel.Picture()
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblComment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTaxLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPayTotalLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTaxAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSubtotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblReference, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblUser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCustomerName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblRemitLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblRemitAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteInvoice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picInvoiceLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Shape23, Me.Shape24, Me.Shape22, Me.Shape15, Me.Shape21, Me.Shape18, Me.lblTotalAmount, Me.Shape19, Me.Label12, Me.lblComment, Me.Label13, Me.Label15, Me.Label21, Me.lblTaxLabel, Me.lblPayTotalLabel, Me.Label23, Me.Label18, Me.Label17, Me.Label16, Me.Shape20, Me.Line4, Me.Line5, Me.Shape14, Me.Line2, Me.Line3, Me.Line6, Me.Line7, Me.lbl27, Me.lblTaxAmount, Me.lblSubtotal, Me.lblDate, Me.lblReference, Me.lblUser, Me.Label26, Me.lblCustomerName, Me.Shape25, Me.lblRemitLabel, Me.lblRemitAddress, Me.lblSiteInvoice, Me.Label27, Me.picInvoiceLogo})
        Me.Detail.Height = 8.875!
        Me.Detail.Name = "Detail"
        '
        'ReportHeader
        '
        Me.ReportHeader.CanShrink = True
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSubTitle, Me.lblTitle, Me.Shape2, Me.Shape3, Me.Shape4, Me.Shape5, Me.Shape8, Me.Shape11, Me.Shape12, Me.Shape13, Me.Shape1})
        Me.ReportHeader.Height = 0.8631945!
        Me.ReportHeader.Name = "ReportHeader"
        Me.ReportHeader.Visible = False
        '
        'ReportFooter
        '
        Me.ReportFooter.Height = 0.25!
        Me.ReportFooter.Name = "ReportFooter"
        Me.ReportFooter.Visible = False
        '
        'PageHeader
        '
        Me.PageHeader.CanShrink = True
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTitlePerPage})
        Me.PageHeader.Height = 0.46875!
        Me.PageHeader.Name = "PageHeader"
        Me.PageHeader.Visible = False
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSiteName, Me.Line1, Me.lblPage, Me.txtPageCount, Me.lblPrintDate})
        Me.PageFooter.Height = 0.2708333!
        Me.PageFooter.Name = "PageFooter"
        Me.PageFooter.Visible = False
        '
        'lblSubTitle
        '
        Me.lblSubTitle.Height = 0.2!
        Me.lblSubTitle.HyperLink = Nothing
        Me.lblSubTitle.Left = 0.5!
        Me.lblSubTitle.Name = "lblSubTitle"
        Me.lblSubTitle.Style = "text-align: center"
        Me.lblSubTitle.Text = "Subtitle"
        Me.lblSubTitle.Top = 0.5625!
        Me.lblSubTitle.Visible = False
        Me.lblSubTitle.Width = 5.5!
        '
        'lblTitle
        '
        Me.lblTitle.Height = 0.5!
        Me.lblTitle.HyperLink = Nothing
        Me.lblTitle.Left = 0.5!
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
        Me.Shape2.Left = 0.125!
        Me.Shape2.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape2.Name = "Shape2"
        Me.Shape2.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(New System.Nullable(Of Single)(9.999999!))
        Me.Shape2.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse
        Me.Shape2.Top = 0.125!
        Me.Shape2.Width = 0.0625!
        '
        'Shape3
        '
        Me.Shape3.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape3.Height = 0.075!
        Me.Shape3.Left = 0.125!
        Me.Shape3.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape3.Name = "Shape3"
        Me.Shape3.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(New System.Nullable(Of Single)(9.999999!))
        Me.Shape3.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse
        Me.Shape3.Top = 0.25!
        Me.Shape3.Width = 0.0625!
        '
        'Shape4
        '
        Me.Shape4.Height = 0.075!
        Me.Shape4.Left = 0.25!
        Me.Shape4.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape4.Name = "Shape4"
        Me.Shape4.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(New System.Nullable(Of Single)(9.999999!))
        Me.Shape4.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse
        Me.Shape4.Top = 0.25!
        Me.Shape4.Width = 0.0625!
        '
        'Shape5
        '
        Me.Shape5.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape5.Height = 0.075!
        Me.Shape5.Left = 0.125!
        Me.Shape5.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape5.Name = "Shape5"
        Me.Shape5.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(New System.Nullable(Of Single)(9.999999!))
        Me.Shape5.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse
        Me.Shape5.Top = 0.375!
        Me.Shape5.Width = 0.0625!
        '
        'Shape8
        '
        Me.Shape8.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape8.Height = 0.075!
        Me.Shape8.Left = 6.25!
        Me.Shape8.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape8.Name = "Shape8"
        Me.Shape8.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(New System.Nullable(Of Single)(9.999999!))
        Me.Shape8.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse
        Me.Shape8.Top = 0.375!
        Me.Shape8.Width = 0.075!
        '
        'Shape11
        '
        Me.Shape11.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape11.Height = 0.075!
        Me.Shape11.Left = 6.25!
        Me.Shape11.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape11.Name = "Shape11"
        Me.Shape11.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(New System.Nullable(Of Single)(9.999999!))
        Me.Shape11.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse
        Me.Shape11.Top = 0.25!
        Me.Shape11.Width = 0.0625!
        '
        'Shape12
        '
        Me.Shape12.Height = 0.075!
        Me.Shape12.Left = 6.125!
        Me.Shape12.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape12.Name = "Shape12"
        Me.Shape12.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(New System.Nullable(Of Single)(9.999999!))
        Me.Shape12.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse
        Me.Shape12.Top = 0.25!
        Me.Shape12.Width = 0.0625!
        '
        'Shape13
        '
        Me.Shape13.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape13.Height = 0.075!
        Me.Shape13.Left = 6.25!
        Me.Shape13.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape13.Name = "Shape13"
        Me.Shape13.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(New System.Nullable(Of Single)(9.999999!))
        Me.Shape13.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse
        Me.Shape13.Top = 0.125!
        Me.Shape13.Width = 0.0625!
        '
        'Shape1
        '
        Me.Shape1.Height = 0.5!
        Me.Shape1.Left = 0.0625!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(New System.Nullable(Of Single)(9.999999!))
        Me.Shape1.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.Ellipse
        Me.Shape1.Top = 0.0625!
        Me.Shape1.Width = 6.3125!
        '
        'lblTitlePerPage
        '
        Me.lblTitlePerPage.Height = 0.25!
        Me.lblTitlePerPage.HyperLink = Nothing
        Me.lblTitlePerPage.Left = 0.5!
        Me.lblTitlePerPage.Name = "lblTitlePerPage"
        Me.lblTitlePerPage.Style = "font-size: 14.25pt; text-align: center"
        Me.lblTitlePerPage.Text = "Title"
        Me.lblTitlePerPage.Top = 0.0!
        Me.lblTitlePerPage.Visible = False
        Me.lblTitlePerPage.Width = 5.5!
        '
        'Shape23
        '
        Me.Shape23.Height = 1.1875!
        Me.Shape23.Left = 0.0625!
        Me.Shape23.Name = "Shape23"
        Me.Shape23.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(New System.Nullable(Of Single)(9.999999!))
        Me.Shape23.Top = 6.375!
        Me.Shape23.Width = 4.8125!
        '
        'Shape24
        '
        Me.Shape24.Height = 1.125!
        Me.Shape24.Left = 0.0625!
        Me.Shape24.Name = "Shape24"
        Me.Shape24.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(New System.Nullable(Of Single)(9.999999!))
        Me.Shape24.Top = 0.5!
        Me.Shape24.Width = 4.8125!
        '
        'Shape22
        '
        Me.Shape22.Height = 0.5625!
        Me.Shape22.Left = 4.875!
        Me.Shape22.Name = "Shape22"
        Me.Shape22.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(New System.Nullable(Of Single)(9.999999!))
        Me.Shape22.Top = 7.0!
        Me.Shape22.Width = 1.5!
        '
        'Shape15
        '
        Me.Shape15.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Shape15.Height = 0.375!
        Me.Shape15.Left = 4.875!
        Me.Shape15.Name = "Shape15"
        Me.Shape15.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(New System.Nullable(Of Single)(9.999999!))
        Me.Shape15.Top = 0.5!
        Me.Shape15.Width = 1.5!
        '
        'Shape21
        '
        Me.Shape21.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Shape21.Height = 0.625!
        Me.Shape21.Left = 4.875!
        Me.Shape21.Name = "Shape21"
        Me.Shape21.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(New System.Nullable(Of Single)(9.999999!))
        Me.Shape21.Top = 6.375!
        Me.Shape21.Width = 1.5!
        '
        'Shape18
        '
        Me.Shape18.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Shape18.Height = 0.375!
        Me.Shape18.Left = 4.875!
        Me.Shape18.Name = "Shape18"
        Me.Shape18.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(New System.Nullable(Of Single)(9.999999!))
        Me.Shape18.Top = 0.875!
        Me.Shape18.Width = 1.5!
        '
        'lblTotalAmount
        '
        Me.lblTotalAmount.Height = 0.3125!
        Me.lblTotalAmount.HyperLink = Nothing
        Me.lblTotalAmount.Left = 5.0625!
        Me.lblTotalAmount.Name = "lblTotalAmount"
        Me.lblTotalAmount.Style = "font-size: 15.75pt; text-align: right; white-space: nowrap"
        Me.lblTotalAmount.Text = "TotalAmount"
        Me.lblTotalAmount.Top = 7.125!
        Me.lblTotalAmount.Width = 1.25!
        '
        'Shape19
        '
        Me.Shape19.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Shape19.Height = 0.375!
        Me.Shape19.Left = 4.875!
        Me.Shape19.Name = "Shape19"
        Me.Shape19.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(New System.Nullable(Of Single)(9.999999!))
        Me.Shape19.Top = 1.25!
        Me.Shape19.Width = 1.5!
        '
        'Label12
        '
        Me.Label12.Height = 0.2!
        Me.Label12.HyperLink = Nothing
        Me.Label12.Left = 4.9375!
        Me.Label12.Name = "Label12"
        Me.Label12.Style = "font-weight: bold; text-align: left; ddo-char-set: 1"
        Me.Label12.Text = "Date:"
        Me.Label12.Top = 0.5!
        Me.Label12.Width = 0.6875!
        '
        'lblComment
        '
        Me.lblComment.Height = 4.125!
        Me.lblComment.HyperLink = Nothing
        Me.lblComment.Left = 0.1875!
        Me.lblComment.Name = "lblComment"
        Me.lblComment.Style = "font-size: 12pt"
        Me.lblComment.Text = "Comment"
        Me.lblComment.Top = 1.9375!
        Me.lblComment.Width = 6.0625!
        '
        'Label13
        '
        Me.Label13.Height = 0.2!
        Me.Label13.HyperLink = Nothing
        Me.Label13.Left = 4.9375!
        Me.Label13.Name = "Label13"
        Me.Label13.Style = "font-weight: bold; text-align: left; ddo-char-set: 1"
        Me.Label13.Text = "Reference:"
        Me.Label13.Top = 0.875!
        Me.Label13.Width = 0.875!
        '
        'Label15
        '
        Me.Label15.Height = 0.2!
        Me.Label15.HyperLink = Nothing
        Me.Label15.Left = 4.9375!
        Me.Label15.Name = "Label15"
        Me.Label15.Style = "font-weight: bold; text-align: left; ddo-char-set: 1"
        Me.Label15.Text = "Sent By:"
        Me.Label15.Top = 1.25!
        Me.Label15.Visible = False
        Me.Label15.Width = 1.0625!
        '
        'Label21
        '
        Me.Label21.Height = 0.2!
        Me.Label21.HyperLink = Nothing
        Me.Label21.Left = 3.75!
        Me.Label21.Name = "Label21"
        Me.Label21.Style = "font-size: 12pt; font-weight: bold; text-align: right; ddo-char-set: 0"
        Me.Label21.Text = "Subtotal:"
        Me.Label21.Top = 6.4375!
        Me.Label21.Width = 1.0625!
        '
        'lblTaxLabel
        '
        Me.lblTaxLabel.Height = 0.2!
        Me.lblTaxLabel.HyperLink = Nothing
        Me.lblTaxLabel.Left = 3.75!
        Me.lblTaxLabel.Name = "lblTaxLabel"
        Me.lblTaxLabel.Style = "font-size: 12pt; font-weight: bold; text-align: right; ddo-char-set: 0"
        Me.lblTaxLabel.Text = "Tax:"
        Me.lblTaxLabel.Top = 6.6875!
        Me.lblTaxLabel.Width = 1.0625!
        '
        'lblPayTotalLabel
        '
        Me.lblPayTotalLabel.Height = 0.3125!
        Me.lblPayTotalLabel.HyperLink = Nothing
        Me.lblPayTotalLabel.Left = 3.0625!
        Me.lblPayTotalLabel.Name = "lblPayTotalLabel"
        Me.lblPayTotalLabel.Style = "font-size: 15.75pt; font-weight: bold; text-align: right; ddo-char-set: 0"
        Me.lblPayTotalLabel.Text = "Pay This Total:"
        Me.lblPayTotalLabel.Top = 7.125!
        Me.lblPayTotalLabel.Width = 1.75!
        '
        'Label23
        '
        Me.Label23.Height = 0.2!
        Me.Label23.HyperLink = Nothing
        Me.Label23.Left = 7.5!
        Me.Label23.Name = "Label23"
        Me.Label23.Style = "font-weight: bold; text-align: left; ddo-char-set: 1"
        Me.Label23.Text = "Tax:"
        Me.Label23.Top = 5.125!
        Me.Label23.Width = 1.0625!
        '
        'Label18
        '
        Me.Label18.Height = 0.2!
        Me.Label18.HyperLink = Nothing
        Me.Label18.Left = 7.5!
        Me.Label18.Name = "Label18"
        Me.Label18.Style = "text-align: right"
        Me.Label18.Text = "Amount"
        Me.Label18.Top = 2.5!
        Me.Label18.Width = 0.875!
        '
        'Label17
        '
        Me.Label17.Height = 0.2!
        Me.Label17.HyperLink = Nothing
        Me.Label17.Left = 7.25!
        Me.Label17.Name = "Label17"
        Me.Label17.Style = "text-align: right"
        Me.Label17.Text = "Amount"
        Me.Label17.Top = 2.25!
        Me.Label17.Width = 0.875!
        '
        'Label16
        '
        Me.Label16.Height = 0.2!
        Me.Label16.HyperLink = Nothing
        Me.Label16.Left = 7.0!
        Me.Label16.Name = "Label16"
        Me.Label16.Style = "text-align: right"
        Me.Label16.Text = "Amount"
        Me.Label16.Top = 1.5!
        Me.Label16.Width = 0.875!
        '
        'Shape20
        '
        Me.Shape20.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Shape20.Height = 0.1875!
        Me.Shape20.Left = 0.0625!
        Me.Shape20.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.Shape20.Name = "Shape20"
        Me.Shape20.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(New System.Nullable(Of Single)(9.999999!))
        Me.Shape20.Top = 6.1875!
        Me.Shape20.Width = 6.3125!
        '
        'Line4
        '
        Me.Line4.Height = 0.0!
        Me.Line4.Left = 0.0625!
        Me.Line4.LineWeight = 1.0!
        Me.Line4.Name = "Line4"
        Me.Line4.Top = 6.1875!
        Me.Line4.Width = 6.3125!
        Me.Line4.X1 = 0.0625!
        Me.Line4.X2 = 6.375!
        Me.Line4.Y1 = 6.1875!
        Me.Line4.Y2 = 6.1875!
        '
        'Line5
        '
        Me.Line5.Height = 0.0!
        Me.Line5.Left = 0.0625!
        Me.Line5.LineWeight = 1.0!
        Me.Line5.Name = "Line5"
        Me.Line5.Top = 6.375!
        Me.Line5.Width = 6.3125!
        Me.Line5.X1 = 0.0625!
        Me.Line5.X2 = 6.375!
        Me.Line5.Y1 = 6.375!
        Me.Line5.Y2 = 6.375!
        '
        'Shape14
        '
        Me.Shape14.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Shape14.Height = 0.1875!
        Me.Shape14.Left = 0.0625!
        Me.Shape14.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.Shape14.Name = "Shape14"
        Me.Shape14.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(New System.Nullable(Of Single)(9.999999!))
        Me.Shape14.Top = 1.625!
        Me.Shape14.Width = 6.3125!
        '
        'Line2
        '
        Me.Line2.Height = 0.0!
        Me.Line2.Left = 0.0625!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 1.8125!
        Me.Line2.Width = 6.3125!
        Me.Line2.X1 = 0.0625!
        Me.Line2.X2 = 6.375!
        Me.Line2.Y1 = 1.8125!
        Me.Line2.Y2 = 1.8125!
        '
        'Line3
        '
        Me.Line3.Height = 0.0!
        Me.Line3.Left = 0.0625!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 1.625!
        Me.Line3.Width = 6.3125!
        Me.Line3.X1 = 0.0625!
        Me.Line3.X2 = 6.375!
        Me.Line3.Y1 = 1.625!
        Me.Line3.Y2 = 1.625!
        '
        'Line6
        '
        Me.Line6.Height = 4.75!
        Me.Line6.Left = 0.0625!
        Me.Line6.LineWeight = 1.0!
        Me.Line6.Name = "Line6"
        Me.Line6.Top = 1.625!
        Me.Line6.Width = 0.0!
        Me.Line6.X1 = 0.0625!
        Me.Line6.X2 = 0.0625!
        Me.Line6.Y1 = 1.625!
        Me.Line6.Y2 = 6.375!
        '
        'Line7
        '
        Me.Line7.Height = 4.75!
        Me.Line7.Left = 6.375!
        Me.Line7.LineWeight = 1.0!
        Me.Line7.Name = "Line7"
        Me.Line7.Top = 1.625!
        Me.Line7.Width = 0.0!
        Me.Line7.X1 = 6.375!
        Me.Line7.X2 = 6.375!
        Me.Line7.Y1 = 1.625!
        Me.Line7.Y2 = 6.375!
        '
        'lbl27
        '
        Me.lbl27.Height = 0.4375!
        Me.lbl27.HyperLink = Nothing
        Me.lbl27.Left = 0.125!
        Me.lbl27.Name = "lbl27"
        Me.lbl27.Style = "color: Gray; font-size: 24pt; font-weight: bold; text-align: left; ddo-char-set:" &
    " 0"
        Me.lbl27.Text = "Invoice"
        Me.lbl27.Top = 0.5!
        Me.lbl27.Width = 4.75!
        '
        'lblTaxAmount
        '
        Me.lblTaxAmount.Height = 0.2!
        Me.lblTaxAmount.HyperLink = Nothing
        Me.lblTaxAmount.Left = 5.0625!
        Me.lblTaxAmount.Name = "lblTaxAmount"
        Me.lblTaxAmount.Style = "font-size: 12pt; text-align: right; white-space: nowrap"
        Me.lblTaxAmount.Text = "TaxAmount"
        Me.lblTaxAmount.Top = 6.6875!
        Me.lblTaxAmount.Width = 1.25!
        '
        'lblSubtotal
        '
        Me.lblSubtotal.Height = 0.2!
        Me.lblSubtotal.HyperLink = Nothing
        Me.lblSubtotal.Left = 5.0625!
        Me.lblSubtotal.Name = "lblSubtotal"
        Me.lblSubtotal.Style = "font-size: 12pt; text-align: right; white-space: nowrap"
        Me.lblSubtotal.Text = "Subtotal"
        Me.lblSubtotal.Top = 6.4375!
        Me.lblSubtotal.Width = 1.25!
        '
        'lblDate
        '
        Me.lblDate.Height = 0.2!
        Me.lblDate.HyperLink = Nothing
        Me.lblDate.Left = 5.0625!
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Style = "white-space: nowrap"
        Me.lblDate.Text = "Date"
        Me.lblDate.Top = 0.6875!
        Me.lblDate.Width = 0.9375!
        '
        'lblReference
        '
        Me.lblReference.Height = 0.2!
        Me.lblReference.HyperLink = Nothing
        Me.lblReference.Left = 5.0625!
        Me.lblReference.Name = "lblReference"
        Me.lblReference.Style = "text-align: left; white-space: nowrap"
        Me.lblReference.Text = "Reference"
        Me.lblReference.Top = 1.0625!
        Me.lblReference.Width = 0.9375!
        '
        'lblUser
        '
        Me.lblUser.Height = 0.2!
        Me.lblUser.HyperLink = Nothing
        Me.lblUser.Left = 5.0625!
        Me.lblUser.Name = "lblUser"
        Me.lblUser.Style = "text-align: left; white-space: nowrap"
        Me.lblUser.Text = "Operator, Jail"
        Me.lblUser.Top = 1.4375!
        Me.lblUser.Visible = False
        Me.lblUser.Width = 1.25!
        '
        'Label26
        '
        Me.Label26.Height = 0.3125!
        Me.Label26.HyperLink = Nothing
        Me.Label26.Left = 1.114583!
        Me.Label26.Name = "Label26"
        Me.Label26.Style = "font-family: Times New Roman; font-size: 18pt; font-style: italic; text-align: c" &
    "enter; white-space: nowrap; ddo-char-set: 1"
        Me.Label26.Text = "We appreciate your business!"
        Me.Label26.Top = 7.875!
        Me.Label26.Width = 4.25!
        '
        'lblCustomerName
        '
        Me.lblCustomerName.Height = 0.3125!
        Me.lblCustomerName.HyperLink = Nothing
        Me.lblCustomerName.Left = 0.125!
        Me.lblCustomerName.Name = "lblCustomerName"
        Me.lblCustomerName.Style = "font-size: 15.75pt; text-align: center; white-space: nowrap"
        Me.lblCustomerName.Text = "Customer Name"
        Me.lblCustomerName.Top = 1.25!
        Me.lblCustomerName.Width = 4.6875!
        '
        'Shape25
        '
        Me.Shape25.Height = 1.1875!
        Me.Shape25.Left = 0.0625!
        Me.Shape25.Name = "Shape25"
        Me.Shape25.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(New System.Nullable(Of Single)(9.999999!))
        Me.Shape25.Top = 6.375!
        Me.Shape25.Width = 2.5625!
        '
        'lblRemitLabel
        '
        Me.lblRemitLabel.Height = 0.2!
        Me.lblRemitLabel.HyperLink = Nothing
        Me.lblRemitLabel.Left = 0.125!
        Me.lblRemitLabel.Name = "lblRemitLabel"
        Me.lblRemitLabel.Style = "font-size: 9.75pt; text-align: left; white-space: nowrap"
        Me.lblRemitLabel.Text = "Remit Payment To:"
        Me.lblRemitLabel.Top = 6.4375!
        Me.lblRemitLabel.Width = 1.6875!
        '
        'lblRemitAddress
        '
        Me.lblRemitAddress.Height = 0.875!
        Me.lblRemitAddress.HyperLink = Nothing
        Me.lblRemitAddress.Left = 0.25!
        Me.lblRemitAddress.Name = "lblRemitAddress"
        Me.lblRemitAddress.Style = "font-size: 9.75pt; text-align: left; white-space: nowrap"
        Me.lblRemitAddress.Text = "Company"
        Me.lblRemitAddress.Top = 6.6875!
        Me.lblRemitAddress.Width = 2.3125!
        '
        'lblSiteInvoice
        '
        Me.lblSiteInvoice.Height = 0.4375!
        Me.lblSiteInvoice.HyperLink = Nothing
        Me.lblSiteInvoice.Left = 0.0625!
        Me.lblSiteInvoice.Name = "lblSiteInvoice"
        Me.lblSiteInvoice.Style = "background-color: Black; color: White; font-size: 24pt; font-weight: bold; text-" &
    "align: center; ddo-char-set: 0"
        Me.lblSiteInvoice.Text = "Invoice"
        Me.lblSiteInvoice.Top = 0.0625!
        Me.lblSiteInvoice.Width = 6.3125!
        '
        'Label27
        '
        Me.Label27.Height = 0.2!
        Me.Label27.HyperLink = Nothing
        Me.Label27.Left = 4.9375!
        Me.Label27.Name = "Label27"
        Me.Label27.Style = "font-weight: bold; text-align: center; ddo-char-set: 1"
        Me.Label27.Text = "Due upon receipt"
        Me.Label27.Top = 1.375!
        Me.Label27.Width = 1.375!
        '
        'picInvoiceLogo
        '
        Me.picInvoiceLogo.Height = 0.563!
        Me.picInvoiceLogo.ImageData = Nothing
        Me.picInvoiceLogo.Left = 3.375!
        Me.picInvoiceLogo.LineColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.picInvoiceLogo.Name = "picInvoiceLogo"
        Me.picInvoiceLogo.SizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Zoom
        Me.picInvoiceLogo.Top = 0.5625!
        Me.picInvoiceLogo.Width = 1.438!
        '
        'lblSiteName
        '
        Me.lblSiteName.Height = 0.2!
        Me.lblSiteName.HyperLink = Nothing
        Me.lblSiteName.Left = 1.25!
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
        Me.Line1.Width = 6.3125!
        Me.Line1.X1 = 0.0625!
        Me.Line1.X2 = 6.375!
        Me.Line1.Y1 = 0.0625!
        Me.Line1.Y2 = 0.0625!
        '
        'lblPage
        '
        Me.lblPage.Height = 0.2!
        Me.lblPage.HyperLink = Nothing
        Me.lblPage.Left = 5.375!
        Me.lblPage.Name = "lblPage"
        Me.lblPage.Style = "font-size: 8.25pt; text-align: right"
        Me.lblPage.Text = "1"
        Me.lblPage.Top = 0.0625!
        Me.lblPage.Width = 0.6875!
        '
        'txtPageCount
        '
        Me.txtPageCount.Height = 0.2!
        Me.txtPageCount.Left = 6.0625!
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
        'rptINVCustomerPeriodInvoice
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 6.489583!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; fo" &
            "nt-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bo" &
            "ld; font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; fo" &
            "nt-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblComment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTaxLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPayTotalLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTaxAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSubtotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblReference, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblUser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCustomerName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblRemitLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblRemitAddress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteInvoice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picInvoiceLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
    End Sub
#End Region

End Class
