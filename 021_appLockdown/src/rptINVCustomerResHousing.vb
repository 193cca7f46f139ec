' Prints one row per resident for a set of orders, sorted by housing location and name, with each
' resident's amount summed over all of their orders and a grand total at the end. Setting Invoices
' loads entity rows and inventory details for every order, copies one entity row per SSN into the
' resident list, sorts it and takes an enumerator. During the run, FetchData moves that enumerator
' into _Resident, and Detail_Format filters the shared entity and detail lists by that resident to
' print the row and add to the running totals. ReportStart resets the counters, the page footer
' counts pages, and the page header reads that count to treat the first page differently.
Option Strict Off
Option Explicit On

Imports libLockdown
Imports GrapeCity.ActiveReports

Public Class rptINVCustomerResHousing
    Inherits GrapeCity.ActiveReports.SectionReport

#Region "Member Variables"
    ''' <summary>
    ''' One row per SSN, sorted by location and name; these rows drive the detail section.
    ''' </summary>
    Private _Residents As New CustomerEntityList
    ''' <summary>
    ''' Resident for the row being formatted, set by FetchData just before Detail_Format reads it.
    ''' </summary>
    Private _Resident As CustomerEntity
    ''' <summary>
    ''' Created only by the Invoices setter and advanced only by FetchData, so each MoveNext
    ''' consumes one resident for the whole run.
    ''' </summary>
    Private _ResidentEnumerator As CustomerEntityList.CustomerEntitiesEnumerator
    ''' <summary>
    ''' Detail rows for every order, filled by the Invoices setter and narrowed per resident in
    ''' Detail_Format, which removes the filter again before the row ends.
    ''' </summary>
    Private _InvoiceDetails As New InventoryDetailList
    Private _Invoices As TransactionList
    ''' <summary>
    ''' Sum of each printed row's amount; zeroed in ReportStart and printed by ReportFooter_Format.
    ''' </summary>
    Private _TotalAmount As Long
    ''' <summary>
    ''' Incremented once per printed detail row, so it counts distinct SSNs rather than orders.
    ''' </summary>
    Private _NumOrders As Long

    ''' <summary>
    ''' All entity rows found for the orders. SSNs may repeat here.
    ''' </summary>
    Public _CustomerEntities As New CustomerEntityList

    Private _CustomerName As String
    ''' <summary>
    ''' When True, each detail row grows to a second line that shows the receipt number.
    ''' </summary>
    Private _IncludeReceiptNumber As Boolean
    ''' <summary>
    ''' Chooses between the resident's ForeignReceiptNumber and its CustomerEntityID for the receipt
    ''' line.
    ''' </summary>
    Private _UseForeignReceiptData As Boolean

    ''' <summary>
    ''' Flipped after every detail row to alternate row colours.
    ''' </summary>
    Private _Shade As Boolean = False
    ''' <summary>
    ''' Number of page footers formatted so far in this run.
    ''' </summary>
    Private _iPageNumber As Long = 0
    Private _sTitle As String = ""
    Private _sSubTitle As String = ""
#End Region
#Region "Public Properties"
    Public Property PickColumnEnabled() As Boolean
        Get
            ' Column visibility is read back from the line itself, so no separate field is kept.
            Return linePick.Visible
        End Get
        Set(ByVal vData As Boolean)
            linePick.Visible = vData
            ' The pick line spans 0.125 to 0.375. The location label moves right of it and
            ' narrows, keeping its right edge near 2.125 (0.438 + 1.688 against 0.125 + 2).
            If linePick.Visible = True Then
                lblLocation.Left = 0.438
                lblLocation.Width = 1.688
            Else
                lblLocation.Left = 0.125
                lblLocation.Width = 2
            End If
            ' The column header stays aligned with the detail label.
            lblLocationHDR.Left = lblLocation.Left
        End Set
    End Property
    Public Property UseForeignReceiptData() As Boolean
        Get
            UseForeignReceiptData = _UseForeignReceiptData
        End Get
        Set(ByVal vData As Boolean)
            _UseForeignReceiptData = vData
        End Set
    End Property

    Public Property IncludeReceiptNumber() As Boolean
        Get
            IncludeReceiptNumber = _IncludeReceiptNumber
        End Get
        Set(ByVal vData As Boolean)
            _IncludeReceiptNumber = vData
        End Set
    End Property

    Public Property CustomerName() As String
        Get
            CustomerName = _CustomerName
        End Get
        Set(ByVal vData As String)
            _CustomerName = vData
        End Set
    End Property
    Public Property Invoices() As TransactionList
        Get
            Invoices = _Invoices
        End Get
        Set(value As TransactionList)
            ' The list is stored first because the loop below walks _Invoices. Setting Nothing
            ' fails at that loop, since For Each cannot enumerate Nothing.
            _Invoices = value

            Dim oTransaction As Transaction
            Dim oCustomer As CustomerEntity
            ' Starts at 0 so the first order is compared against the empty detail list.
            Dim idx As Integer = 0

            '   make sure everything is empty
            _Residents.Clear()
            _InvoiceDetails.Clear()
            _CustomerEntities.Clear()
            '   loop through the invoice list and get the invoice details related
            '       to the invoices
            For Each oTransaction In _Invoices
                ' Entity rows for all orders gather in one list, because it is cleared only once
                ' before the loop.
                _CustomerEntities.DBFind(False, CustomerEntityList.DBFindEnum.ByTransactionID, oTransaction.TransactionID)
                _InvoiceDetails.DBFind(False, InventoryDetailList.DBFindEnum.ResidentSaleDetailsByTransactionID, oTransaction.TransactionID)
                ' idx holds the detail count after the previous order. An unchanged count means
                ' the lookup by order and customer entity added no rows for this order, so the
                ' details are loaded by order ID alone.
                If _InvoiceDetails.Count = idx Then
                    _InvoiceDetails.DBFind(False, InventoryDetailList.DBFindEnum.ByTransactionID, oTransaction.TransactionID)
                End If
                ' Example: the first order adds 3 rows, so idx becomes 3. If the second order's
                ' first lookup leaves the count at 3, the lookup by order ID runs, and idx then
                ' takes the new count.
                idx = _InvoiceDetails.Count()
            Next

            ' _CustomerEntities can hold several entity rows with the same SSN, one per order.
            ' Only the first row for each SSN is copied, so each resident prints once.
            For Each oCustomer In _CustomerEntities
                '   if we haven't already added this resident to the list,
                '       add them!
                If _Residents.Find(CustomerEntityList.FindEnum.BySSNString, oCustomer.SSNString) Is Nothing Then
                    ' Copies the single row with this entity ID, so the Find above sees that SSN
                    ' from then on. Example: entities 12 (SSN A), 15 (SSN A) and 20 (SSN B) put
                    ' rows 12 and 20 in _Residents.
                    _CustomerEntities.CopyInto(_Residents.BaseDataset, "CustomerEntityID = " & oCustomer.CustomerEntityID)
                End If
            Next

            ' This sort sets the print order. The enumerator is taken after the sort, so Invoices
            ' must be set before the report runs, or FetchData has no enumerator.
            _Residents.ActivateFilter("", "Location1 ASC, Location2 ASC, Location3 ASC, Location4 ASC, LastName ASC, FirstName ASC")
            _ResidentEnumerator = _Residents.GetEnumerator
        End Set
    End Property
    Public Property Title() As String
        Get
            Title = _sTitle
        End Get
        Set(ByVal vData As String)
            ' Stored for both the report header and the per-page title.
            _sTitle = vData
            ' The document name follows the title.
            Document.Name = vData
        End Set
    End Property

    Public Property SubTitle() As String
        Get
            SubTitle = _sSubTitle
        End Get
        Set(ByVal vData As String)
            _sSubTitle = vData
        End Set
    End Property
#End Region
#Region "Report Build"
    ''' <summary>
    ''' InitializeComponent assigns the WithEvents section fields, and that assignment is what
    ''' connects the Format handlers below.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Declared WithEvents so the Handles clauses on the Format subs can bind to these sections.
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
    Private lblCustomerName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Shape14 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private lblTitlePerPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label6 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label8 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label9 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblLocationHDR As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblID As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblAmount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblLocation As GrapeCity.ActiveReports.SectionReportModel.Label
    Private linePick As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblReceipt As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtReceipt As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblPrintedByUser As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTotalAmount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblNumResidents As GrapeCity.ActiveReports.SectionReportModel.Label
#End Region
#Region "Page Subs"

    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter.Format
        ' The count rises as each footer formats, so it is still 0 while the first page header
        ' formats.
        _iPageNumber += 1

        ReportFooterSettings(lblSiteName)
        ' txtPageCount follows this label with the page count, giving "Page 2 of 5".
        lblPage.Text = "Page " & _iPageNumber & " of "
        ' Evaluated on every footer, so the printed time can differ between pages of one run.
        lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString & " " & Date.Now.ToLongTimeString
        ' Reads the current user from the global settings each time a footer formats.
        lblPrintedByUser.Text = "Printed By: " & Globals.GlobalSettings.CurrentUser.UserName
    End Sub
    ''' <summary>
    ''' Resets the order count, total amount and page number before a run.
    ''' </summary>
    Private Sub rptTransactions_ReportStart(sender As Object, e As EventArgs) Handles MyBase.ReportStart
        _NumOrders = 0
        _TotalAmount = 0
        _iPageNumber = 0

        ' ReportStart runs before any section formats, so the shared section helpers are applied
        ' once per run.
        FormatHeader(ReportHeader)
        FormatPageFooter(PageFooter)
        FormatPageHeader(PageHeader)

    End Sub
    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format
        ' Set on every page so a title change before a later run is picked up.
        lblTitlePerPage.Text = _sTitle
        ' The first page always shows its header. Later pages follow the user option.
        If _iPageNumber = 0 Then
            PageHeader.Visible = True
        Else
            PageHeader.Visible = Globals.GlobalSettings.UserOptions.ShowReportHeaderFooter("")
        End If

        ' The repeated title appears only from the second page on, since the first page already
        ' has the report header.
        If _iPageNumber > 0 Then
            ' The label starts hidden in the designer and is never hidden again once shown.
            lblTitlePerPage.Visible = True
        End If

    End Sub
    ''' <summary>
    ''' Runs once per run, at the top of the first page.
    ''' </summary>
    Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader.Format
        lblTitle.Text = _sTitle
        lblCustomerName.Text = _CustomerName

        ' Read without a Nothing check, so SubTitle must hold a string, which the "" default
        ' ensures until it is set.
        If _sSubTitle.Length > 0 Then
            lblSubTitle.Text = _sSubTitle
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False
        End If

    End Sub
#End Region
#Region "DetailSubs"
    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        '   size the detail section height and toggle off visibilities
        '       of objects used for receipt lines
        If IncludeReceiptNumber = False Then
            ' 0.208 fits the single line of controls. 0.4 also fits the receipt controls, which
            ' sit at top 0.2.
            Detail.Height = 0.208
            txtReceipt.Visible = False
            lblReceipt.Visible = False
        Else
            Detail.Height = 0.4
            txtReceipt.Visible = True
            lblReceipt.Visible = True
            If _UseForeignReceiptData = True Then
                txtReceipt.Text = _Resident.ForeignReceiptNumber
            Else
                ' With foreign receipt data off, the entity ID serves as the receipt number.
                txtReceipt.Text = _Resident.CustomerEntityID
            End If
        End If

        ' Rows alternate shading, starting with white on the first row.
        If _Shade = True Then
            ' A light grey of 240 in each channel marks every second row.
            Detail.BackColor = System.Drawing.Color.FromArgb(CType(240, Byte), CType(240, Byte), CType(240, Byte))
        Else
            Detail.BackColor = System.Drawing.Color.White
        End If

        _Shade = Not _Shade

        Dim lRetail As Long
        Dim lTaxes As Long
        Dim lCount As Long
        Dim lAmount As Long

        ' FetchData sets _Resident to Nothing at the end of data, and nothing is printed or
        ' counted then.
        If _Resident Is Nothing = False Then
            ' Only reached while FetchData has a current resident.
            lblID.Text = _Resident.SSNString()
            lblName.Text = _Resident.Name
            Dim c As CustomerEntity
            ' A resident may own several entity rows across orders. The OR clause gathers all of
            ' them, so the amount covers every order. For IDs 12 and 15: "CustomerEntityID = 12 OR
            ' CustomerEntityID = 15".
            _CustomerEntities.ActivateFilter("SSNString = '" & _Resident.SSNString & "'", "")
            Dim WhereClause As String = ""
            For Each c In _CustomerEntities
                If WhereClause.Trim.Length < 1 Then
                    WhereClause = "CustomerEntityID = " & c.CustomerEntityID
                Else
                    WhereClause = WhereClause & " OR CustomerEntityID = " & c.CustomerEntityID
                End If
            Next
            ' lAmount is what this row prints and what it adds to the report total.
            _InvoiceDetails.GetResidentTotals(WhereClause, lRetail, lTaxes, lAmount, lCount, True)

            ' Sorting by message puts equal messages next to each other, which the loop below
            ' relies on.
            _InvoiceDetails.ActivateFilter(WhereClause, "LineMessage ASC")

            Dim LineMessage As String = ""
            Dim LastLineMessage As String = ""
            Dim det As InventoryDetail
            ' Because equal messages are adjacent, comparing against the previous one keeps each
            ' distinct message once, joined by new lines. Example: "A", "A", "B" gives "A" and "B"
            ' on two lines.
            For Each det In _InvoiceDetails
                ' Blank messages are skipped and leave LastLineMessage unchanged.
                If det.LineMessage.Trim.Length > 0 Then
                    If det.LineMessage.Trim <> LastLineMessage Then
                        If LineMessage.Length > 0 Then
                            LineMessage = LineMessage & vbNewLine
                        End If
                        LineMessage = LineMessage & det.LineMessage.Trim
                    End If
                    LastLineMessage = det.LineMessage.Trim
                End If
            Next

            ' Location text comes from the resident row, which matches the sort keys set in the
            ' Invoices setter.
            lblLocation.Text = _Resident.DisplayLocation

            ' Clears the filter set above so it does not carry into the next detail row.
            _InvoiceDetails.DeactivateFilter()

            lblAmount.Text = MoneyFormat(lAmount)

            ' Running totals are read by the report footer.
            _TotalAmount += lAmount
            _NumOrders += 1
        End If
    End Sub

    ''' <summary>
    ''' The engine calls this before each detail row, so the enumerator must already exist.
    ''' </summary>
    Private Sub rptTransactions_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles MyBase.FetchData

        ' Setting EOF to True ends the detail rows. Each MoveNext yields one resident in sorted
        ' order.
        If _ResidentEnumerator.MoveNext Then
            eArgs.EOF = False
            ' Current is read only after MoveNext returns True, so it always refers to a real
            ' resident.
            _Resident = _ResidentEnumerator.Current
        Else
            eArgs.EOF = True
            _Resident = Nothing
        End If

    End Sub
#End Region
#Region "Group Subs"
    Private Sub ReportFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportFooter.Format

        ' Appends to the designer text "Total", giving "Total Retail:  " plus the formatted sum.
        lblTotalAmount.Text = lblTotalAmount.Text & " Retail:  " & MoneyFormat(_TotalAmount)
        ' Example: three printed rows give "3 Resident Order(s)".
        lblNumResidents.Text = _NumOrders.ToString & " Resident Order(s)"

    End Sub

#End Region
#Region "Designer Generated Code"
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptINVCustomerResHousing))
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
        Me.lblCustomerName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Shape14 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.lblTitlePerPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label8 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label9 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblLocationHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblID = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblLocation = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.linePick = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblReceipt = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtReceipt = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPrintedByUser = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTotalAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblNumResidents = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCustomerName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblLocationHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblLocation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblReceipt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtReceipt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintedByUser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNumResidents, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblName, Me.lblID, Me.lblAmount, Me.lblLocation, Me.linePick, Me.lblReceipt, Me.txtReceipt})
        Me.Detail.Height = 0.4!
        Me.Detail.Name = "Detail"
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSubTitle, Me.lblTitle, Me.Shape2, Me.Shape3, Me.Shape4, Me.Shape5, Me.Shape8, Me.Shape11, Me.Shape12, Me.Shape13, Me.Shape1, Me.lblCustomerName})
        Me.ReportHeader.Height = 1.09375!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTotalAmount, Me.lblNumResidents})
        Me.ReportFooter.Height = 0.3020833!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Shape14, Me.lblTitlePerPage, Me.Label6, Me.Label8, Me.Label9, Me.lblLocationHDR, Me.Line3, Me.Line2})
        Me.PageHeader.Height = 0.5819445!
        Me.PageHeader.Name = "PageHeader"
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSiteName, Me.Line1, Me.lblPage, Me.txtPageCount, Me.lblPrintDate, Me.lblPrintedByUser})
        Me.PageFooter.Height = 0.4583333!
        Me.PageFooter.Name = "PageFooter"
        '
        'lblSubTitle
        '
        Me.lblSubTitle.Height = 0.2!
        Me.lblSubTitle.HyperLink = Nothing
        Me.lblSubTitle.Left = 0.5!
        Me.lblSubTitle.Name = "lblSubTitle"
        Me.lblSubTitle.Style = "text-align: center"
        Me.lblSubTitle.Text = "Subtitle"
        Me.lblSubTitle.Top = 0.875!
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
        Me.Shape2.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape2.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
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
        Me.Shape3.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape3.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape3.Top = 0.25!
        Me.Shape3.Width = 0.0625!
        '
        'Shape4
        '
        Me.Shape4.Height = 0.075!
        Me.Shape4.Left = 0.25!
        Me.Shape4.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape4.Name = "Shape4"
        Me.Shape4.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape4.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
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
        Me.Shape5.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape5.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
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
        Me.Shape8.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape8.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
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
        Me.Shape11.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape11.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape11.Top = 0.25!
        Me.Shape11.Width = 0.0625!
        '
        'Shape12
        '
        Me.Shape12.Height = 0.075!
        Me.Shape12.Left = 6.125!
        Me.Shape12.LineColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(105, Byte), Integer))
        Me.Shape12.Name = "Shape12"
        Me.Shape12.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape12.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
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
        Me.Shape13.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape13.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape13.Top = 0.125!
        Me.Shape13.Width = 0.0625!
        '
        'Shape1
        '
        Me.Shape1.Height = 0.5!
        Me.Shape1.Left = 0.0625!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape1.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape1.Top = 0.0625!
        Me.Shape1.Width = 6.3125!
        '
        'lblCustomerName
        '
        Me.lblCustomerName.Height = 0.25!
        Me.lblCustomerName.HyperLink = Nothing
        Me.lblCustomerName.Left = 0.5!
        Me.lblCustomerName.Name = "lblCustomerName"
        Me.lblCustomerName.Style = "font-size: 14.25pt; text-align: center"
        Me.lblCustomerName.Text = "CustomerName"
        Me.lblCustomerName.Top = 0.625!
        Me.lblCustomerName.Width = 5.5!
        '
        'Shape14
        '
        Me.Shape14.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Shape14.Height = 0.1875!
        Me.Shape14.Left = 0.0625!
        Me.Shape14.LineColor = System.Drawing.Color.FromArgb(CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.Shape14.Name = "Shape14"
        Me.Shape14.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.Shape14.Top = 0.375!
        Me.Shape14.Width = 6.3125!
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
        'Label6
        '
        Me.Label6.Height = 0.2!
        Me.Label6.HyperLink = Nothing
        Me.Label6.Left = 5.125!
        Me.Label6.Name = "Label6"
        Me.Label6.Style = "text-align: center"
        Me.Label6.Text = "ID"
        Me.Label6.Top = 0.375!
        Me.Label6.Width = 0.4270835!
        '
        'Label8
        '
        Me.Label8.Height = 0.2!
        Me.Label8.HyperLink = Nothing
        Me.Label8.Left = 2.1875!
        Me.Label8.Name = "Label8"
        Me.Label8.Style = ""
        Me.Label8.Text = "Name"
        Me.Label8.Top = 0.375!
        Me.Label8.Width = 2.625!
        '
        'Label9
        '
        Me.Label9.Height = 0.2!
        Me.Label9.HyperLink = Nothing
        Me.Label9.Left = 5.614583!
        Me.Label9.Name = "Label9"
        Me.Label9.Style = "text-align: right"
        Me.Label9.Text = "Amount"
        Me.Label9.Top = 0.375!
        Me.Label9.Width = 0.75!
        '
        'lblLocationHDR
        '
        Me.lblLocationHDR.Height = 0.2!
        Me.lblLocationHDR.HyperLink = Nothing
        Me.lblLocationHDR.Left = 0.125!
        Me.lblLocationHDR.Name = "lblLocationHDR"
        Me.lblLocationHDR.Style = "text-align: left"
        Me.lblLocationHDR.Text = "Housing"
        Me.lblLocationHDR.Top = 0.375!
        Me.lblLocationHDR.Width = 1.5!
        '
        'Line3
        '
        Me.Line3.Height = 0.0!
        Me.Line3.Left = 0.0625!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 0.375!
        Me.Line3.Width = 6.3125!
        Me.Line3.X1 = 0.0625!
        Me.Line3.X2 = 6.375!
        Me.Line3.Y1 = 0.375!
        Me.Line3.Y2 = 0.375!
        '
        'Line2
        '
        Me.Line2.Height = 0.0!
        Me.Line2.Left = 0.0625!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0.5625!
        Me.Line2.Width = 6.3125!
        Me.Line2.X1 = 0.0625!
        Me.Line2.X2 = 6.375!
        Me.Line2.Y1 = 0.5625!
        Me.Line2.Y2 = 0.5625!
        '
        'lblName
        '
        Me.lblName.Height = 0.2!
        Me.lblName.HyperLink = Nothing
        Me.lblName.Left = 2.1875!
        Me.lblName.Name = "lblName"
        Me.lblName.Style = "vertical-align: middle; white-space: nowrap"
        Me.lblName.Text = "Name"
        Me.lblName.Top = 0.0!
        Me.lblName.Width = 2.625!
        '
        'lblID
        '
        Me.lblID.Height = 0.2!
        Me.lblID.HyperLink = Nothing
        Me.lblID.Left = 4.802083!
        Me.lblID.Name = "lblID"
        Me.lblID.Style = "text-align: right; vertical-align: middle; white-space: nowrap"
        Me.lblID.Text = "ID"
        Me.lblID.Top = 0.0!
        Me.lblID.Width = 0.8125!
        '
        'lblAmount
        '
        Me.lblAmount.Height = 0.2!
        Me.lblAmount.HyperLink = Nothing
        Me.lblAmount.Left = 5.614583!
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Style = "text-align: right; vertical-align: middle; white-space: nowrap"
        Me.lblAmount.Text = "Amount"
        Me.lblAmount.Top = 0.0!
        Me.lblAmount.Width = 0.75!
        '
        'lblLocation
        '
        Me.lblLocation.Height = 0.2!
        Me.lblLocation.HyperLink = Nothing
        Me.lblLocation.Left = 0.125!
        Me.lblLocation.Name = "lblLocation"
        Me.lblLocation.Style = "vertical-align: middle; white-space: nowrap"
        Me.lblLocation.Text = "Location"
        Me.lblLocation.Top = 0.0!
        Me.lblLocation.Width = 2.0!
        '
        'linePick
        '
        Me.linePick.Height = 0.0!
        Me.linePick.Left = 0.125!
        Me.linePick.LineWeight = 1.0!
        Me.linePick.Name = "linePick"
        Me.linePick.Top = 0.1875!
        Me.linePick.Visible = False
        Me.linePick.Width = 0.25!
        Me.linePick.X1 = 0.125!
        Me.linePick.X2 = 0.375!
        Me.linePick.Y1 = 0.1875!
        Me.linePick.Y2 = 0.1875!
        '
        'lblReceipt
        '
        Me.lblReceipt.Height = 0.2!
        Me.lblReceipt.HyperLink = Nothing
        Me.lblReceipt.Left = 4.5!
        Me.lblReceipt.Name = "lblReceipt"
        Me.lblReceipt.Style = "text-align: left"
        Me.lblReceipt.Text = "Receipt Number:"
        Me.lblReceipt.Top = 0.2!
        Me.lblReceipt.Width = 1.125!
        '
        'txtReceipt
        '
        Me.txtReceipt.Height = 0.2!
        Me.txtReceipt.HyperLink = Nothing
        Me.txtReceipt.Left = 5.615001!
        Me.txtReceipt.Name = "txtReceipt"
        Me.txtReceipt.Style = "text-align: right; vertical-align: middle; white-space: nowrap"
        Me.txtReceipt.Text = "0"
        Me.txtReceipt.Top = 0.2!
        Me.txtReceipt.Width = 0.75!
        '
        'lblSiteName
        '
        Me.lblSiteName.Height = 0.2!
        Me.lblSiteName.HyperLink = Nothing
        Me.lblSiteName.Left = 1.81901!
        Me.lblSiteName.Name = "lblSiteName"
        Me.lblSiteName.Style = "font-size: 8.25pt; text-align: center"
        Me.lblSiteName.Text = "Site Name"
        Me.lblSiteName.Top = 0.0625!
        Me.lblSiteName.Width = 2.841146!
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
        Me.lblPrintDate.Text = "Printed 12/31/2018 12:00:00 PM"
        Me.lblPrintDate.Top = 0.0625!
        Me.lblPrintDate.Width = 1.75!
        '
        'lblPrintedByUser
        '
        Me.lblPrintedByUser.Height = 0.2!
        Me.lblPrintedByUser.HyperLink = Nothing
        Me.lblPrintedByUser.Left = 0.0625!
        Me.lblPrintedByUser.Name = "lblPrintedByUser"
        Me.lblPrintedByUser.Style = "font-size: 8.25pt; text-align: left"
        Me.lblPrintedByUser.Text = "Printed By: {USER}"
        Me.lblPrintedByUser.Top = 0.25!
        Me.lblPrintedByUser.Width = 1.687!
        '
        'lblTotalAmount
        '
        Me.lblTotalAmount.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblTotalAmount.Height = 0.2!
        Me.lblTotalAmount.HyperLink = Nothing
        Me.lblTotalAmount.Left = 4.8125!
        Me.lblTotalAmount.Name = "lblTotalAmount"
        Me.lblTotalAmount.Style = "text-align: right"
        Me.lblTotalAmount.Text = "Total"
        Me.lblTotalAmount.Top = 0.0625!
        Me.lblTotalAmount.Width = 1.5625!
        '
        'lblNumResidents
        '
        Me.lblNumResidents.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.lblNumResidents.Height = 0.2!
        Me.lblNumResidents.HyperLink = Nothing
        Me.lblNumResidents.Left = 0.0625!
        Me.lblNumResidents.Name = "lblNumResidents"
        Me.lblNumResidents.Style = "text-align: center"
        Me.lblNumResidents.Text = "200 Resident Orders"
        Me.lblNumResidents.Top = 0.0625!
        Me.lblNumResidents.Width = 4.75!
        '
        'rptINVCustomerResHousing
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 6.479167!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; fo" & _
                    "nt-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bold" & _
                    "; font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; fo" & _
                    "nt-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCustomerName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblLocationHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblLocation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblReceipt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtReceipt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintedByUser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNumResidents, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

#End Region

End Class
