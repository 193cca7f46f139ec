' Prints a verification list with one row per order, built from a CustomerEntityList. The
' CustomerEntities setter sorts the orders, creates the enumerator and loads users. FetchData then
' hands one order at a time to Detail_Format, which loads that order's inventory lines and decides
' whether the row prints. A row prints only if it passes the OrdersToShow check and has at least
' one line with QtyOrdered above zero; each printed row adds to the counters, which ReportStart
' zeroes and ReportFooter_Format prints as totals. The page header and footer share _iPageNumber,
' which the footer bumps, to tell the first page from later ones.
Imports libLockdown
Imports libLockdown.Globals

''' <summary>
''' Section report that lists one row per order from CustomerEntities, hides rows by OrdersToShow or
''' when empty, and totals the printed rows in the report footer.
''' </summary>
Public Class rptINVOrdersVerified
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' Current order, set by FetchData just before Detail_Format reads it; it becomes Nothing once
    ''' the enumerator runs out.
    ''' </summary>
    Private _Order As CustomerEntity
    ''' <summary>
    ''' Only FetchData moves this forward, and ReportStart does not touch it, so each run depends on
    ''' the setter having created a fresh one.
    ''' </summary>
    Private _OrderEnumerator As CustomerEntityList.CustomerEntitiesEnumerator
    ''' <summary>
    ''' Raised only inside the same block that raises _NumOrders, so it can never exceed _NumOrders
    ''' and the footer's difference is never negative.
    ''' </summary>
    Private _TotalVerified As Long
    ''' <summary>
    ''' Counts only the rows that passed both the OrdersToShow check and the empty-order check, not
    ''' every order fetched.
    ''' </summary>
    Private _NumOrders As Long
    ''' <summary>
    ''' The field is public as well as exposed by the property; assigning the field directly skips
    ''' the setter, so no sort, enumerator or user load takes place.
    ''' </summary>
    Public _CustomerEntities As New CustomerEntityList
    Private _InvoiceReference As String
    ''' <summary>
    ''' Filled once in the CustomerEntities setter and searched by UserID for each printed row.
    ''' </summary>
    Private _Users As New UserList
    ''' <summary>
    ''' Overwritten on every printed row; it only holds the last lookup result.
    ''' </summary>
    Private _User As User

    Property InvoiceReference() As String
        Get
            Return _InvoiceReference
        End Get
        Set(ByVal value As String)
            _InvoiceReference = value
        End Set
    End Property

    Public Property CustomerEntities() As CustomerEntityList
        Get
            Return _CustomerEntities
        End Get
        Set(ByVal value As CustomerEntityList)
            _CustomerEntities = value
            ' The filter and sort must come before GetEnumerator, so the report walks orders by
            ' ascending CustomerEntityID. This setter is the only place the enumerator is set, so
            ' it must run before the report starts.
            _CustomerEntities.ActivateFilter("", "CustomerEntityID ASC", System.Data.DataViewRowState.CurrentRows)
            _OrderEnumerator = _CustomerEntities.GetEnumerator
            ' Users are loaded here so Detail_Format can look up each order's verifier by UserID.
            _Users.DBFind(UserList.DBFindEnum.ByUserID, 0)
        End Set
    End Property

    ''' <summary>
    ''' The field is not initialized, so it starts at All, the enum member with value 0, unless the
    ''' caller sets it. Detail_Format and ReportFooter_Format both read it.
    ''' </summary>
    Public OrdersToShow As OrderViewOptions
    ''' <summary>
    ''' All shows every non-empty order. The other two keep only orders whose IsVerified matches.
    ''' </summary>
    Public Enum OrderViewOptions
        All
        Unverified
        Verified
    End Enum


    ''' <summary>
    ''' Counts page footers formatted so far, so during a page header it holds the number of the
    ''' previous page.
    ''' </summary>
    Private _iPageNumber As Long = 0
    ''' <summary>
    ''' Read by both the report header title and the per-page title label.
    ''' </summary>
    Private _sTitle As String = ""
    ''' <summary>
    ''' When left empty, the subtitle label stays hidden in the report header.
    ''' </summary>
    Private _sSubTitle As String = ""

    Public Property Title() As String
        Get
            Return _sTitle
        End Get
        Set(ByVal Value As String)
            _sTitle = Value
            ' Document.Name follows the title as well.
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

    ''' <summary>
    ''' InitializeComponent creates every section and label that the event handlers below write to.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub PageFooter_Format(sender As Object, e As EventArgs) Handles PageFooter.Format
        ' The counter is bumped before the text is built, so the first footer reads "Page 1 of "
        ' and the third reads "Page 3 of ".
        _iPageNumber += 1
        ReportFooterSettings(lblSiteName)
        ' The text ends in "of " because txtPageCount, a PageCount summary, prints the total
        ' beside it.
        Me.lblPage.Text = "Page " & _iPageNumber & " of "
        ' ToShortDateString formats the date by the current culture, so the date layout depends on
        ' the machine the report runs on.
        Me.lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString
    End Sub

    Private Sub rptTransactions_ReportStart(sender As Object, e As EventArgs) Handles MyBase.ReportStart
        ' The order count, the verified total and the page counter start again from zero on each run.
        _NumOrders = 0
        _TotalVerified = 0
        _iPageNumber = 0
        FormatHeader(Me.ReportHeader)
        FormatPageFooter(Me.PageFooter)
        FormatPageHeader(Me.PageHeader)
    End Sub
    Private Sub PageHeader_Format(sender As Object, e As EventArgs) Handles PageHeader.Format
        Me.lblTitlePerPage.Text = _sTitle
        ' The page counter is bumped in the page footer, so it is still 0 while the first page
        ' header formats. That header always shows, and later ones follow the user option.
        If (_iPageNumber = 0) Then
            Me.PageHeader.Visible = True
        Else
            ' When the option is off, the whole page header is hidden on later pages, including
            ' the column headings, and not just the title.
            Me.PageHeader.Visible = GlobalSettings.UserOptions.ShowReportHeaderFooter("")
        End If
        ' repeated headers are visible on all pages except for the first
        If (_iPageNumber > 0) Then Me.lblTitlePerPage.Visible = True

    End Sub

    ''' <summary>
    ''' Runs once per run, before any detail row, so the title, reference and subtitle must already
    ''' be set by then.
    ''' </summary>
    Private Sub ReportHeader_Format(sender As Object, e As EventArgs) Handles ReportHeader.Format
        Me.lblTitle.Text = _sTitle
        ' The invoice reference is printed in the lblCustomerName slot under the title.
        Me.lblCustomerName.Text = _InvoiceReference

        ' see if there is anything to print for a subtitle
        If (_sSubTitle.Length > 0) Then
            Me.lblSubTitle.Text = _sSubTitle
            Me.lblSubTitle.Visible = True
        Else
            Me.lblSubTitle.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Decides visibility first and fills labels only for visible rows. The counters used by the
    ''' footer grow only for printed orders.
    ''' </summary>
    Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format
        ' Resets visibility first so that a row hidden for the previous order does not stay hidden
        ' for this one.
        Me.Detail.Visible = True
        Dim InventoryDetails As New InventoryDetailList
        Dim Record As InventoryDetail
        Dim CheckEmpty As Boolean = True
        ' Runs one query per fetched order, including orders that are later hidden by the
        ' OrdersToShow check.
        InventoryDetails.DBFind(True, InventoryDetailList.DBFindEnum.ByCustomerEntityID, _Order.CustomerEntityID)
        ' PickListFilter runs before the emptiness check, so the check sees the list as
        ' PickListFilter leaves it.
        If GlobalSettings.UserOptions.IXVELIOOrderExportEnabled("") Then
            PickListFilter(InventoryDetails)
        End If
        'Check for number of items in Inventory Detail list
        For Each Record In InventoryDetails
            ' An order is empty unless some line has QtyOrdered above zero. An order with no lines
            ' stays empty and is hidden.
            If Record.QtyOrdered > 0 Then CheckEmpty = False
        Next
        ' check for filter options
        Select Case OrdersToShow
            Case OrderViewOptions.Unverified
                If _Order.IsVerified Then
                    Me.Detail.Visible = False
                End If
            Case OrderViewOptions.Verified
                If _Order.IsVerified = False Then
                    Me.Detail.Visible = False
                End If
            Case OrderViewOptions.All
                Me.Detail.Visible = True
            ' An OrdersToShow value outside the enum prints rows the same way All does.
            Case Else
                Me.Detail.Visible = True

        End Select
        'Don't show order if there is no items in inventory detail list
        If CheckEmpty Then Me.Detail.Visible = False

        ' The empty check comes after the Select, so it can hide a row that any option allowed.
        ' For example, with All, an order whose two lines both have QtyOrdered 0 is hidden and not
        ' counted.
        If (_Order IsNot Nothing) AndAlso Me.Detail.Visible Then
            _User = _Users.Find(_Order.UserID)

            ' CustomerEntityID is converted implicitly to text for the label.
            Me.lblReceiptNumber.Text = _Order.CustomerEntityID
            Me.lblResidentID.Text = _Order.SSNString
            Me.lblResidentName.Text = _Order.Name
            ' A UserID with no match in _Users leaves Verified By blank.
            If (_User IsNot Nothing) Then
                Me.lblVerifiedBy.Text = _User.UserName()
            Else
                Me.lblVerifiedBy.Text = ""
            End If
            If _Order.IsVerified Then
                Me.lblStatus.Text = "Verified"
                ' With the Verified option every printed row lands here, so _TotalVerified ends up
                ' equal to _NumOrders.
                _TotalVerified += 1
            Else
                Me.lblStatus.Text = "Not Verified"
            End If

            Me.lblBox.Text = _Order.BoxCode

            _NumOrders += 1
        End If
    End Sub

    ''' <summary>
    ''' Each MoveNext feeds one order to Detail_Format. At the end _Order becomes Nothing and EOF
    ''' stops the report.
    ''' </summary>
    Private Sub rptTransactions_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles MyBase.FetchData

        ' Setting EOF to False asks the engine to format one more Detail section, using the _Order
        ' assigned just below.
        If _OrderEnumerator.MoveNext = True Then
            eArgs.EOF = False
            _Order = _OrderEnumerator.Current
        Else
            eArgs.EOF = True
            ' Clearing _Order lets Detail_Format's IsNot Nothing test reject the row if the
            ' section formats again after the end.
            _Order = Nothing
        End If
    End Sub

    ''' <summary>
    ''' For example, with Verified the Unverified label would read "Not Verified:  0", because only
    ''' verified rows were counted, and it is hidden.
    ''' </summary>
    Private Sub ReportFooter_Format(sender As Object, e As EventArgs) Handles ReportFooter.Format
        ' The Select only sets visibility. Both totals are still computed, and an option outside
        ' the enum keeps the designer visibility.
        Select Case OrdersToShow
            Case OrderViewOptions.All
                lblVerified.Visible = True
                lblUnverified.Visible = True
            Case OrderViewOptions.Unverified
                Me.lblUnverified.Visible = True
                Me.lblVerified.Visible = False
            Case OrderViewOptions.Verified
                Me.lblUnverified.Visible = False
                Me.lblVerified.Visible = True
        End Select
        Me.lblVerified.Text = "Verified:  " & _TotalVerified
        ' Unverified is derived from the printed rows. For example, 12 printed orders with 9
        ' verified gives "Not Verified:  3".
        Me.lblUnverified.Text = "Not Verified:  " & _NumOrders - _TotalVerified
        ' For example, 12 printed orders gives "12 Order(s)"; rows hidden by the filters add
        ' nothing.
        Me.lblNumResidents.Text = _NumOrders.ToString & " Order(s)"
    End Sub
    ''' <summary>
    ''' Rewrites each line's SKU with the pick list value from the site's price list, then filters
    ''' to SKU = 0.
    ''' </summary>
    Private Sub PickListFilter(ByVal InventoryDetails As InventoryDetailList)
        ' Stays Nothing when the list is empty, which is harmless only because the loop then has
        ' nothing to visit.
        Dim PriceList As ProductPriceList
        ' The price list comes from the first item's CustomerSiteID, so every line is priced
        ' against that one site. With no items the loop below never runs.
        If InventoryDetails.Count > 0 Then
            'Use first item's customersiteid to get the correct pricelist
            PriceList = GlobalSettings.CustomerSitePrices(GlobalSettings.CustomerSiteDetails.Find(InventoryDetails.Item(0).CustomerSiteID).PriceListID)
        End If
        'From DessertOrder through query, the sku is the picklist number
        'Go through each itme looking for pick list num #
        For Each RecordItem In InventoryDetails
            ' SKU is overwritten in place on the items of the list that Detail_Format created for
            ' this order; ProductID is the lookup key into the price list.
            RecordItem.SKU = PriceList.Find(ProductPriceList.FindEnum.ByProductID, RecordItem.ProductID).PickList
        Next
        'Activate filter sku = 0
        'This filter is done because if there is a words in sku and p.picklist = null
        InventoryDetails.ActivateFilter("SKU = 0", "", System.Data.DataViewRowState.CurrentRows)
    End Sub

#Region "ActiveReports Designer generated code"
    ''' <summary>
    ''' The sections are declared WithEvents so that the Handles clauses on the Format handlers
    ''' above can bind to them.
    ''' </summary>
    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader = Nothing
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader = Nothing
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail = Nothing
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter = Nothing
    Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter = Nothing
    Private lblSubTitle As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblTitle As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    ''' <summary>
    ''' The Shape controls only decorate the report header; no event code reads or changes them.
    ''' </summary>
    Private Shape2 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Private Shape3 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Private Shape4 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Private Shape5 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Private Shape8 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Private Shape11 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Private Shape12 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Private Shape13 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Private Shape1 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    ''' <summary>
    ''' Despite its name, ReportHeader_Format fills this label with the invoice reference.
    ''' </summary>
    Private lblCustomerName As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Shape14 As GrapeCity.ActiveReports.SectionReportModel.Shape = Nothing
    Private lblResidentIDHDR As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblResidentNameHDR As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    ''' <summary>
    ''' Hidden in the designer; PageHeader_Format shows it from the second page on.
    ''' </summary>
    Private lblTitlePerPage As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblStatusHDR As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblVerifiedByHDR As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblReceiptNumberHDR As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Line3 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private Line2 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private Label1 As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblVerifiedBy As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblStatus As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblReceiptNumber As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    ''' <summary>
    ''' Hidden in the designer, and none of the event handlers refer to it.
    ''' </summary>
    Private linePick As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private lblBox As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblResidentName As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblResidentID As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    ''' <summary>
    ''' Passed to ReportFooterSettings each time a page footer formats.
    ''' </summary>
    Private lblSiteName As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    ''' <summary>
    ''' Its PageCount summary supplies the number that follows lblPage's "of ".
    ''' </summary>
    Private txtPageCount As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private lblPrintDate As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    ''' <summary>
    ''' ReportFooter_Format sets this label's visibility and text from _TotalVerified after all rows
    ''' are done.
    ''' </summary>
    Private lblVerified As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblNumResidents As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    ''' <summary>
    ''' Shows _NumOrders minus _TotalVerified; its visibility follows OrdersToShow in
    ''' ReportFooter_Format.
    ''' </summary>
    Private lblUnverified As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptINVOrdersVerified))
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
        Me.lblResidentIDHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblResidentNameHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTitlePerPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblStatusHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblVerifiedByHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblReceiptNumberHDR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblVerifiedBy = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblStatus = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblReceiptNumber = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.linePick = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblBox = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblResidentName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblResidentID = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSiteName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPageCount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPrintDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblVerified = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblNumResidents = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblUnverified = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCustomerName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblResidentIDHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblResidentNameHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblStatusHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblVerifiedByHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblReceiptNumberHDR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblVerifiedBy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblReceiptNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblResidentName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblResidentID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblVerified, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNumResidents, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblUnverified, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblVerifiedBy, Me.lblStatus, Me.lblReceiptNumber, Me.linePick, Me.lblBox, Me.lblResidentName, Me.lblResidentID})
        Me.Detail.Height = 0.21875!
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
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblVerified, Me.lblNumResidents, Me.lblUnverified})
        Me.ReportFooter.Height = 0.6131945!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Shape14, Me.lblResidentIDHDR, Me.lblResidentNameHDR, Me.lblTitlePerPage, Me.lblStatusHDR, Me.lblVerifiedByHDR, Me.lblReceiptNumberHDR, Me.Line3, Me.Line2, Me.Label1})
        Me.PageHeader.Height = 0.5625!
        Me.PageHeader.Name = "PageHeader"
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSiteName, Me.Line1, Me.lblPage, Me.txtPageCount, Me.lblPrintDate})
        Me.PageFooter.Height = 0.2708333!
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
        Me.Shape2.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single?))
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
        Me.Shape3.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single?))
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
        Me.Shape4.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single?))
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
        Me.Shape5.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single?))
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
        Me.Shape8.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single?))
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
        Me.Shape11.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single?))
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
        Me.Shape12.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single?))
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
        Me.Shape13.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single?))
        Me.Shape13.Style = GrapeCity.ActiveReports.SectionReportModel.ShapeType.RoundRect
        Me.Shape13.Top = 0.125!
        Me.Shape13.Width = 0.0625!
        '
        'Shape1
        '
        Me.Shape1.Height = 0.5!
        Me.Shape1.Left = 0.0625!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single?))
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
        Me.Shape14.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single?))
        Me.Shape14.Top = 0.375!
        Me.Shape14.Width = 6.3125!
        '
        'lblResidentIDHDR
        '
        Me.lblResidentIDHDR.Height = 0.1875!
        Me.lblResidentIDHDR.HyperLink = Nothing
        Me.lblResidentIDHDR.Left = 0.9375!
        Me.lblResidentIDHDR.Name = "lblResidentIDHDR"
        Me.lblResidentIDHDR.Style = "vertical-align: middle; white-space: nowrap"
        Me.lblResidentIDHDR.Text = "Resident ID"
        Me.lblResidentIDHDR.Top = 0.375!
        Me.lblResidentIDHDR.Width = 0.875!
        '
        'lblResidentNameHDR
        '
        Me.lblResidentNameHDR.Height = 0.1875!
        Me.lblResidentNameHDR.HyperLink = Nothing
        Me.lblResidentNameHDR.Left = 1.875!
        Me.lblResidentNameHDR.Name = "lblResidentNameHDR"
        Me.lblResidentNameHDR.Style = ""
        Me.lblResidentNameHDR.Text = "Resident Name"
        Me.lblResidentNameHDR.Top = 0.375!
        Me.lblResidentNameHDR.Width = 1.1875!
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
        'lblStatusHDR
        '
        Me.lblStatusHDR.Height = 0.2!
        Me.lblStatusHDR.HyperLink = Nothing
        Me.lblStatusHDR.Left = 5.5625!
        Me.lblStatusHDR.Name = "lblStatusHDR"
        Me.lblStatusHDR.Style = "text-align: right"
        Me.lblStatusHDR.Text = "Status"
        Me.lblStatusHDR.Top = 0.375!
        Me.lblStatusHDR.Width = 0.8125!
        '
        'lblVerifiedByHDR
        '
        Me.lblVerifiedByHDR.Height = 0.2!
        Me.lblVerifiedByHDR.HyperLink = Nothing
        Me.lblVerifiedByHDR.Left = 3.125!
        Me.lblVerifiedByHDR.Name = "lblVerifiedByHDR"
        Me.lblVerifiedByHDR.Style = ""
        Me.lblVerifiedByHDR.Text = "Verified By"
        Me.lblVerifiedByHDR.Top = 0.375!
        Me.lblVerifiedByHDR.Width = 1.5!
        '
        'lblReceiptNumberHDR
        '
        Me.lblReceiptNumberHDR.Height = 0.2!
        Me.lblReceiptNumberHDR.HyperLink = Nothing
        Me.lblReceiptNumberHDR.Left = 0.125!
        Me.lblReceiptNumberHDR.Name = "lblReceiptNumberHDR"
        Me.lblReceiptNumberHDR.Style = "text-align: left"
        Me.lblReceiptNumberHDR.Text = "Receipt #"
        Me.lblReceiptNumberHDR.Top = 0.375!
        Me.lblReceiptNumberHDR.Width = 0.75!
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
        'Label1
        '
        Me.Label1.Height = 0.2!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 4.6875!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "text-align: right"
        Me.Label1.Text = "Box"
        Me.Label1.Top = 0.375!
        Me.Label1.Width = 0.8125!
        '
        'lblVerifiedBy
        '
        Me.lblVerifiedBy.Height = 0.2!
        Me.lblVerifiedBy.HyperLink = Nothing
        Me.lblVerifiedBy.Left = 3.125!
        Me.lblVerifiedBy.Name = "lblVerifiedBy"
        Me.lblVerifiedBy.Style = "vertical-align: middle; white-space: nowrap"
        Me.lblVerifiedBy.Text = "Name"
        Me.lblVerifiedBy.Top = 0.0!
        Me.lblVerifiedBy.Width = 1.5!
        '
        'lblStatus
        '
        Me.lblStatus.Height = 0.2!
        Me.lblStatus.HyperLink = Nothing
        Me.lblStatus.Left = 5.5625!
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Style = "text-align: right; vertical-align: middle; white-space: nowrap"
        Me.lblStatus.Text = "ID"
        Me.lblStatus.Top = 0.0!
        Me.lblStatus.Width = 0.8125!
        '
        'lblReceiptNumber
        '
        Me.lblReceiptNumber.Height = 0.2!
        Me.lblReceiptNumber.HyperLink = Nothing
        Me.lblReceiptNumber.Left = 0.125!
        Me.lblReceiptNumber.Name = "lblReceiptNumber"
        Me.lblReceiptNumber.Style = "vertical-align: middle; white-space: nowrap"
        Me.lblReceiptNumber.Text = "Location"
        Me.lblReceiptNumber.Top = 0.0!
        Me.lblReceiptNumber.Width = 0.75!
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
        'lblBox
        '
        Me.lblBox.Height = 0.2!
        Me.lblBox.HyperLink = Nothing
        Me.lblBox.Left = 4.6875!
        Me.lblBox.Name = "lblBox"
        Me.lblBox.Style = "text-align: right; vertical-align: middle; white-space: nowrap"
        Me.lblBox.Text = "Box"
        Me.lblBox.Top = 0.0!
        Me.lblBox.Width = 0.8125!
        '
        'lblResidentName
        '
        Me.lblResidentName.Height = 0.2!
        Me.lblResidentName.HyperLink = Nothing
        Me.lblResidentName.Left = 1.875!
        Me.lblResidentName.Name = "lblResidentName"
        Me.lblResidentName.Style = "vertical-align: middle; white-space: nowrap"
        Me.lblResidentName.Text = "Name"
        Me.lblResidentName.Top = 0.0!
        Me.lblResidentName.Width = 1.1875!
        '
        'lblResidentID
        '
        Me.lblResidentID.Height = 0.2!
        Me.lblResidentID.HyperLink = Nothing
        Me.lblResidentID.Left = 0.9375!
        Me.lblResidentID.Name = "lblResidentID"
        Me.lblResidentID.Style = "vertical-align: middle; white-space: nowrap"
        Me.lblResidentID.Text = "Resident ID"
        Me.lblResidentID.Top = 0.0!
        Me.lblResidentID.Width = 0.875!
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
        'lblVerified
        '
        Me.lblVerified.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblVerified.Height = 0.2!
        Me.lblVerified.HyperLink = Nothing
        Me.lblVerified.Left = 4.8125!
        Me.lblVerified.Name = "lblVerified"
        Me.lblVerified.Style = "text-align: right"
        Me.lblVerified.Text = "Total"
        Me.lblVerified.Top = 0.0625!
        Me.lblVerified.Width = 1.5625!
        '
        'lblNumResidents
        '
        Me.lblNumResidents.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblNumResidents.Height = 0.2!
        Me.lblNumResidents.HyperLink = Nothing
        Me.lblNumResidents.Left = 0.125!
        Me.lblNumResidents.Name = "lblNumResidents"
        Me.lblNumResidents.Style = "text-align: left"
        Me.lblNumResidents.Text = "200 Resident Orders"
        Me.lblNumResidents.Top = 0.0625!
        Me.lblNumResidents.Width = 4.6875!
        '
        'lblUnverified
        '
        Me.lblUnverified.Height = 0.2!
        Me.lblUnverified.HyperLink = Nothing
        Me.lblUnverified.Left = 4.8125!
        Me.lblUnverified.Name = "lblUnverified"
        Me.lblUnverified.Style = "text-align: right"
        Me.lblUnverified.Text = "Name"
        Me.lblUnverified.Top = 0.3125!
        Me.lblUnverified.Width = 1.5625!
        '
        'rptINVOrdersVerified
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
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font" & _
                    "-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-style: italic; font-variant: inherit; font-weight: bold; " & _
                    "font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font" & _
                    "-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.lblSubTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCustomerName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblResidentIDHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblResidentNameHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitlePerPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblStatusHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblVerifiedByHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblReceiptNumberHDR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblVerifiedBy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblReceiptNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblResidentName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblResidentID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSiteName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPageCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblVerified, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNumResidents, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblUnverified, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
#End Region
End Class
