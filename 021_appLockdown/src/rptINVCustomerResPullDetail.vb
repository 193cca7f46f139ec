' Builds a resident pull-sheet section report: for each resident it lists the invoice detail lines
' whose pick-list value matches PickList, with subtotals by location, optional sublocation and
' grand totals. Inventory and Customer must be set before Invoices, because the Invoices setter
' looks up products in the list Inventory loads and prices from the Customer's price list. The
' Invoices setter also merges residents that share an SSNString and sorts them. FetchData then
' walks two nested cursors, residents outside and their detail lines inside, and fills the
' computed fields that the group handlers read. Detail_Format adds each line into running totals,
' which each group footer prints and resets. Global user options switch the sort order, location
' labels, page breaks and section visibility.
Imports libLockdown
Public Class rptINVCustomerResPullDetail

#Region "Properties"
    ''' <summary>
    ''' Distinct residents, one row per SSNString, sorted by location fields; drives the outer loop
    ''' in FetchData.
    ''' </summary>
    Private _Residents As New CustomerEntityList
    Private _Resident As CustomerEntity
    ''' <summary>
    ''' Outer cursor created at the end of the Invoices setter; FetchData calls MoveNext on it
    ''' without a null check, so Invoices must be assigned before the report runs.
    ''' </summary>
    Private _ResidentEnumerator As CustomerEntityList.CustomerEntitiesEnumerator

    ''' <summary>
    ''' Every detail row of every invoice; FetchData re-filters it for each resident, so its active
    ''' view changes as the report advances.
    ''' </summary>
    Private _InvoiceDetails As New InventoryDetailList
    ''' <summary>
    ''' Inner cursor over the current resident's filtered lines; stays Nothing until FetchData first
    ''' finds a resident with lines.
    ''' </summary>
    Private _InvoiceDetailEnumerator As InventoryDetailList.InventoryDetailsEnumerator
    Private _InvoiceDetail As InventoryDetail

    ''' <summary>
    ''' Per-location aggregate holding one row per ProductOrderCode: the first line seen for a code
    ''' is copied in, and later lines add to its QtyOrdered; GroupFooter1 prints it and then clears
    ''' it.
    ''' </summary>
    Private _LocationDetails As New InventoryDetailList
    ''' <summary>
    ''' Reset by GroupFooter1, whereas _TotalQty is never reset and feeds the report footer.
    ''' </summary>
    Private _LocationQty As Integer
    Private _TotalQty As Integer
    Private _TotalAmount As Long
    Private _TotalWholesaleAmount As Integer
    ''' <summary>
    ''' Counts formatted resident group headers; reset in ReportStart.
    ''' </summary>
    Private _NumOrders As Long
    ''' <summary>
    ''' Detail lines are kept only when their TransactionID, which the Invoices setter overwrites
    ''' with the price-list PickList, equals this value.
    ''' </summary>
    Private _PickList As Integer = 0

    Private _Invoices As TransactionList
    ''' <summary>
    ''' All customer entity rows across the invoices, possibly several per SSNString; filtered by
    ''' SSNString to find every entity ID that belongs to one resident.
    ''' </summary>
    Public _CustomerEntities As New CustomerEntityList
    Private _CustomerName As String
    Private _Customer As New FinancialEntity
    Private _CurrentLocation As String = ""
    Private _CurrentSubLocation As String = ""
    Private _SubLocationTotalQty As Integer
    ''' <summary>
    ''' Keyed by ProductOrderCode with SubLocationModel values; a SortedList, so the footer prints
    ''' items in sorted key order.
    ''' </summary>
    Private _SubLocationHash As New SortedList
    ''' <summary>
    ''' Set True only when the resident cursor runs out, and copied into the GrandTotals field on
    ''' each fetch.
    ''' </summary>
    Private _GrandTotals As Boolean = False
    Private _GrandTotalQty As Integer
    Private _GrandTotalHash As New SortedList
    Private _Inventory As FinancialEntity
    Private _InvProducts As New InventoryProductList
    Private _InvProduct As InventoryProduct

    ''' <summary>
    ''' Incremented per page footer, so it is still 0 while the first page header formats.
    ''' </summary>
    Private _iPageNumber As Long = 0
    Private _sTitle As String = ""

    Private _sSubTitle As String = ""
#End Region

#Region "Constructor"
    Public Sub New()
        ReportHeader = Nothing
        PageHeader = Nothing
        ghGrandTotals = Nothing
        ghSubLocation = Nothing
        GroupHeader1 = Nothing
        ghResident = Nothing

        Detail = Nothing
        gfResident = Nothing
        GroupFooter1 = Nothing
        gfSubLocation = Nothing
        gfGrandTotals = Nothing
        PageFooter = Nothing
        ReportFooter = Nothing

        lblSubTitle = Nothing
        lblTitle = Nothing

        Shape2 = Nothing
        Shape3 = Nothing
        Shape4 = Nothing
        Shape5 = Nothing
        Shape8 = Nothing
        Shape11 = Nothing
        Shape12 = Nothing
        Shape13 = Nothing
        Shape1 = Nothing
        lblCustomerName = Nothing
        lblTitlePerPage = Nothing
        Shape14 = Nothing
        lblIDHdr = Nothing
        lblNameHdr = Nothing
        Line2 = Nothing
        Line3 = Nothing
        lblLocation = Nothing
        Line5 = Nothing
        lblID = Nothing
        lblName = Nothing
        Line4 = Nothing
        txtResLocation = Nothing
        txtItemCode = Nothing
        txtDescription = Nothing
        txtQty = Nothing
        Line7 = Nothing
        Line6 = Nothing
        lblLocationTotals = Nothing
        txtLocationQty = Nothing
        txtLocationDescription = Nothing
        txtLocationCode = Nothing
        txtLocationTotalQty = Nothing
        Line8 = Nothing
        lblSubLocationTotals = Nothing
        txtSubLocationQty = Nothing
        txtSubLocationDescription = Nothing
        txtSubLocationCode = Nothing
        txtSubLocationTotalQty = Nothing
        Line9 = Nothing
        lblGrandTotals = Nothing
        txtGTQuantity = Nothing
        txtGTDescription = Nothing
        txtGTCode = Nothing
        txtGTTotalQty = Nothing
        lblSiteName = Nothing
        Line1 = Nothing
        lblPage = Nothing
        txtPageCount = Nothing
        lblPrintDate = Nothing
        lblTotalQty = Nothing
        lblNumResidents = Nothing
        InitializeComponent()
    End Sub
#End Region

#Region "Class Definitions"

    ''' <summary>
    ''' Setting this loads the inventory's products by EntityID, and the Invoices setter looks each
    ''' detail's product up in that list. Assigning Nothing throws when EntityID is read.
    ''' </summary>
    Public Property Inventory() As FinancialEntity
        Set(value As FinancialEntity)
            _Inventory = value
            _InvProducts.DBFind(True, InventoryProductList.DBFindEnum.ByInventoryID, _Inventory.EntityID)
        End Set
        Get
            Return _Inventory
        End Get
    End Property

    ''' <summary>
    ''' FetchData reads this on every resident lookup, so it only needs to be set before the report
    ''' runs.
    ''' </summary>
    Public Property PickList() As Integer
        Set(ByVal Value As Integer)
            _PickList = Value
        End Set
        Get
            Return _PickList
        End Get
    End Property
    ''' <summary>
    ''' Read by the Invoices setter for the price list and by ReportHeader_Format for the display
    ''' name, so set it before Invoices.
    ''' </summary>
    Public Property Customer() As FinancialEntity
        Set(ByVal Value As FinancialEntity)
            _Customer = Value
        End Set
        Get
            Return _Customer
        End Get

    End Property
    ''' <summary>
    ''' Rebuilds all list state from scratch: the three lists are cleared, then each transaction's
    ''' entities and detail lines are looked up. Because the detail count is compared with its value
    ''' after the previous transaction, rows accumulate across the loop.
    ''' </summary>
    Public Property Invoices() As TransactionList
        Set(ByVal Value As TransactionList)
            _Invoices = Value
            Dim lOldCount As Integer = 0
            _Residents.Clear()
            _InvoiceDetails.Clear()
            _CustomerEntities.Clear()
            For Each Invoice As Transaction In _Invoices
                _CustomerEntities.DBFind(False, CustomerEntityList.DBFindEnum.ByTransactionID, Invoice.TransactionID)
                _InvoiceDetails.DBFind(False, InventoryDetailList.DBFindEnum.ByTransactionID, Invoice.TransactionID)

                ' When a transaction adds no detail rows, the lookup is repeated once. Example:
                ' count 5 after transaction A; B adds nothing, so the count still equals lOldCount
                ' (5) and B is queried again.
                If _InvoiceDetails.Count = lOldCount Then

                    _InvoiceDetails.DBFind(False, InventoryDetailList.DBFindEnum.ByTransactionID, Invoice.TransactionID)

                End If

                lOldCount = _InvoiceDetails.Count
            Next

            ' Only the first entity seen for each SSNString becomes a resident. Later duplicates
            ' stay in _CustomerEntities, so their detail lines still reach that resident through
            ' FetchData's OR filter.
            For Each objD As CustomerEntity In _CustomerEntities
                If _Residents.Find(CustomerEntityList.FindEnum.BySSNString, objD.SSNString) Is Nothing Then

                    _CustomerEntities.CopyInto(_Residents.BaseDataset, "CustomerEntityID = " & objD.CustomerEntityID, DataViewRowState.CurrentRows)
                End If
            Next
            ' In the special sort Location3 comes before Location2, matching FetchData, which in
            ' that mode groups on Location3's first letter and Location1.
            If Globals.GlobalSettings.UserOptions.IXVELIOUseSpecialPicklistSorting("") Then
                _Residents.ActivateFilter("", "Location1 ASC, Location3 ASC, Location2 ASC, Location4 ASC, LastName ASC, FirstName ASC", DataViewRowState.CurrentRows)
            Else
                _Residents.ActivateFilter("", "Location1 ASC, Location2 ASC, Location3 ASC, Location4 ASC, LastName ASC, FirstName ASC", DataViewRowState.CurrentRows)

            End If


            ' Taken only after the sort is applied, so the outer loop follows the resident order
            ' just set.
            _ResidentEnumerator = _Residents.GetEnumerator
            Dim prices As New ProductPriceList
            ' Lines are stamped only when the customer has a detail record; without one,
            ' TransactionID keeps its invoice value, so only a PickList equal to an invoice ID
            ' would match any line.
            Dim custdetail As CustomerDetail = _Customer.GetCustomerDetail
            If custdetail IsNot Nothing Then
                prices.DBFind(ProductPriceList.DBFindEnum.ByPriceListID, _Customer.GetCustomerDetail.PriceListID)
                Dim pl As InventoryProduct
                For Each d As InventoryDetail In _InvoiceDetails
                    pl = _InvProducts.Find(InventoryProductList.FindEnum.ByProductID, d.ProductID)

                    ' Storing StockLocation in VendorProductID makes the "VendorProductID ASC"
                    ' sorts in FetchData and GroupFooter1 order lines by stock location.
                    d.VendorProductID = pl.StockLocation
                    ' From here on TransactionID holds the product's price-list PickList rather
                    ' than the invoice ID. Example: a product priced with PickList 2 shows when
                    ' the report's PickList is 2 and is dropped when it is 1.
                    d.TransactionID = prices.Find(ProductPriceList.FindEnum.ByProductID, d.ProductID).PickList

                Next
            End If


        End Set
        Get
            Return _Invoices
        End Get

    End Property

    Public Property Title() As String
        Get
            Return _sTitle
        End Get
        Set(ByVal value As String)
            _sTitle = value
            ' Also renames the report document, so the title follows it.
            Document.Name = value

        End Set
    End Property

    Public Property SubTitle() As String
        Get
            Return _sSubTitle
        End Get
        Set(ByVal value As String)
            _sSubTitle = value

        End Set
    End Property

#End Region

#Region "Page Utilitites"
    ''' <summary>
    ''' Runs once per page; PageHeader_Format relies on this counter to tell the first page from
    ''' later pages.
    ''' </summary>
    Private Sub PageFooter_Format(sender As Object, e As EventArgs) Handles PageFooter.Format
        _iPageNumber += 1
        ReportFooterSettings(lblSiteName)
        lblPage.Text = "Page " & _iPageNumber & " of "
        lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString
    End Sub

#End Region

#Region "Report Methods"
    ''' <summary>
    ''' Resets the order and page counters so each run numbers from zero; the report footer is
    ''' hidden for this layout.
    ''' </summary>
    Private Sub rptTransactions_ReportStart(sender As Object, e As EventArgs) Handles MyBase.ReportStart
        _NumOrders = 0
        _iPageNumber = 0
        FormatHeader(ReportHeader)

        FormatPageFooter(PageFooter)
        FormatPageHeader(PageHeader)
        ReportFooter.Visible = False

    End Sub
    ''' <summary>
    ''' The first page always shows the header; later pages follow ShowReportHeaderFooter. The
    ''' report is cancelled when there are no residents or no resident has been fetched yet.
    ''' </summary>
    Private Sub PageHeader_Format(sender As Object, e As EventArgs) Handles PageHeader.Format
        lblTitlePerPage.Text = _sTitle
        If _iPageNumber = 0 Then
            PageHeader.Visible = True
        Else
            PageHeader.Visible = Globals.GlobalSettings.UserOptions.ShowReportHeaderFooter("")
        End If
        If _iPageNumber > 0 Then
            lblTitlePerPage.Visible = True
        End If
        If Globals.GlobalSettings.UserOptions.AlternatePullSheetReport("") Then
            lblIDHdr.Visible = False
            lblNameHdr.Visible = False
        End If
        If _Residents.Count > 0 And Fields("ResidentSSN").Value IsNot Nothing Then
            Dim tmp As CustomerEntity = _Residents.Find(CustomerEntityList.FindEnum.BySSNString, Fields("ResidentSSN").Value)
        Else
            Cancel()
        End If
    End Sub

    ''' <summary>
    ''' The subtitle label is hidden when SubTitle is empty.
    ''' </summary>
    Private Sub ReportHeader_Format(sender As Object, e As EventArgs) Handles ReportHeader.Format

        lblTitle.Text = _sTitle
        lblCustomerName.Text = _Customer.DisplayName

        If _sSubTitle.Length > 0 Then
            lblSubTitle.Text = _sSubTitle
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False
        End If

    End Sub


    ''' <summary>
    ''' Prints the line FetchData made current and adds its quantity to every counter and to the
    ''' location, sublocation and grand-total aggregates. Accumulation happens before the
    ''' AlternatePullSheetReport check below, so lines hidden by that option still count in every
    ''' total.
    ''' </summary>
    Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format
        Dim strCustomerEntities As String = ""
        If _Resident IsNot Nothing Then
            Detail.Visible = True
            If _InvoiceDetail IsNot Nothing Then
                lblID.Text = _Resident.SSNString
                lblName.Text = _Resident.Name
                _CustomerEntities.ActivateFilter("SSNString = " & "'" & _Resident.SSNString & "'", "", DataViewRowState.CurrentRows)

                For Each cust As CustomerEntity In _CustomerEntities
                    If strCustomerEntities.Trim.Length < 1 Then strCustomerEntities = "CustomerEntityID = " & cust.CustomerEntityID Else strCustomerEntities = strCustomerEntities & " OR CustomerEntityID = " & cust.CustomerEntityID

                Next

                txtDescription.Text = _InvoiceDetail.PurchaseName
                txtItemCode.Text = _InvoiceDetail.ProductOrderCode
                txtQty.Text = _InvoiceDetail.QtyOrdered
                If Detail.Visible Then
                    _TotalQty += _InvoiceDetail.QtyOrdered
                    _LocationQty += _InvoiceDetail.QtyOrdered
                    _SubLocationTotalQty += _InvoiceDetail.QtyOrdered
                    _GrandTotalQty += _InvoiceDetail.QtyOrdered

                    ' Example: code "A12" with qty 3, then "A12" with qty 2 in the same
                    ' sublocation: the first creates an entry of 3 and the second adds to it,
                    ' giving 5.
                    If Not _SubLocationHash.Contains(_InvoiceDetail.ProductOrderCode) Then
                        Dim m As New SubLocationModel(_InvoiceDetail.QtyOrdered, _InvoiceDetail.ProductOrderCode, _InvoiceDetail.PurchaseName)
                        _SubLocationHash.Add(_InvoiceDetail.ProductOrderCode, m)
                    Else
                        Dim m As SubLocationModel = _SubLocationHash.Item(_InvoiceDetail.ProductOrderCode)
                        m.QtyOrdered += _InvoiceDetail.QtyOrdered
                        _SubLocationHash.Item(_InvoiceDetail.ProductOrderCode) = m
                    End If
                    If Not _GrandTotalHash.Contains(_InvoiceDetail.ProductOrderCode) Then
                        Dim m As New SubLocationModel(_InvoiceDetail.QtyOrdered, _InvoiceDetail.ProductOrderCode, _InvoiceDetail.PurchaseName)
                        _GrandTotalHash.Add(_InvoiceDetail.ProductOrderCode, m)
                    Else
                        Dim m As SubLocationModel = _GrandTotalHash.Item(_InvoiceDetail.ProductOrderCode)
                        m.QtyOrdered += _InvoiceDetail.QtyOrdered
                        _GrandTotalHash.Item(_InvoiceDetail.ProductOrderCode) = m
                    End If
                    ' The first line for an order code is copied into the location aggregate;
                    ' later lines only add their quantity to that copy.
                    Dim d As InventoryDetail = _LocationDetails.Find(InventoryDetailList.FindEnum.ByOrderCode, _InvoiceDetail.ProductOrderCode)
                    If d Is Nothing Then
                        _InvoiceDetails.CopyInto(_LocationDetails.BaseDataset, "InventoryDetailID = " & _InvoiceDetail.InventoryDetailID, DataViewRowState.CurrentRows)
                    Else
                        d.QtyOrdered += _InvoiceDetail.QtyOrdered
                    End If

                End If
            Else
                Detail.Visible = False
            End If

            ' The alternate pull-sheet layout hides detail rows but leaves totals already added.
            If Globals.GlobalSettings.UserOptions.AlternatePullSheetReport("") Then Detail.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Supplies one detail line per call. It first advances the current resident's lines; when they
    ''' run out, or on the first call, it moves through residents and skips any with no matching
    ''' lines. When residents run out it sets EOF and _GrandTotals and returns before any field is
    ''' touched.
    ''' </summary>
    Private Sub rptTransactions_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles MyBase.FetchData

        If _InvoiceDetailEnumerator IsNot Nothing AndAlso _InvoiceDetailEnumerator.MoveNext Then
            _InvoiceDetail = _InvoiceDetailEnumerator.Current
        Else
            Dim bRecordFound As Boolean = False
            While Not bRecordFound
                If _ResidentEnumerator.MoveNext Then
                    _Resident = _ResidentEnumerator.Current
                    _CustomerEntities.ActivateFilter("SSNString = " & "'" & _Resident.SSNString & "'", "", DataViewRowState.CurrentRows)

                    Dim strCustomerEntities As String = ""
                    For Each cust As CustomerEntity In _CustomerEntities
                        ' Builds an OR chain of every entity ID sharing the resident's SSNString;
                        ' the first term has no leading " OR ".
                        If strCustomerEntities.Trim.Length < 1 Then strCustomerEntities = "CustomerEntityID = " & cust.CustomerEntityID Else strCustomerEntities = strCustomerEntities & " OR CustomerEntityID = " & cust.CustomerEntityID

                    Next
                    ' Example: entity IDs 7 and 9 with PickList 2 give "(CustomerEntityID = 7 OR
                    ' CustomerEntityID = 9) AND TransactionID = 2 AND QtyOrdered <> 0", sorted by
                    ' stock location and then order code.
                    _InvoiceDetails.ActivateFilter("(" & strCustomerEntities & ")" & " AND TransactionID = " & _PickList & " AND QtyOrdered <> 0", "VendorProductID ASC, ProductOrderCode ASC", DataViewRowState.CurrentRows)
                    If _InvoiceDetails.Count > 0 Then bRecordFound = True

                Else
                    eArgs.EOF = True
                    bRecordFound = True
                    _GrandTotals = True
                    Exit Sub
                End If
            End While
            ' A fresh cursor over the view just filtered; Count was above zero, so the first
            ' MoveNext lands on a row.
            _InvoiceDetailEnumerator = _InvoiceDetails.GetEnumerator
            _InvoiceDetailEnumerator.MoveNext()
            _InvoiceDetail = _InvoiceDetailEnumerator.Current
        End If
        ' Keeps the engine fetching; only the exhausted-resident branch above ends the data.
        eArgs.EOF = False
        Fields("GrandTotals").Value = _GrandTotals
        If _Resident IsNot Nothing Then
            ' Special mode example: Location1 "B" and Location3 "East" give Location1 field "E",
            ' SubLocation "B" and LocationText "B E". When Location3 is empty, Location1 becomes a
            ' single space and SubLocation is not assigned in that branch.
            If Globals.GlobalSettings.UserOptions.IXVELIOUseSpecialPicklistSorting("") Then
                If _Resident.Location3.Length > 0 Then
                    Fields("Location1").Value = _Resident.Location3.Substring(0, 1)
                    Fields("SubLocation").Value = _Resident.Location1.Trim
                    Fields("LocationText").Value = _Resident.Location1.Trim & " " & _Resident.Location3.Substring(0, 1)
                Else
                    Fields("Location1").Value = " "
                    Fields("LocationText").Value = _Resident.Location1.Trim & " " & _Resident.Location3.Trim
                End If

            ElseIf Globals.GlobalSettings.UserOptions.AlternatePullSheetReport("") Then
                Fields("Location1").Value = _Resident.Location1.Trim & " " & _Resident.Location2.Trim

            Else
                ' Location granularity for grouping. Example: locations "A", "3", "12" with First3
                ' give "A 3 12"; any value not listed uses Location1 alone.
                Select Case Globals.GlobalSettings.UserOptions.PullSheetLocationFilter("")
                    Case libLockdown.UserOptions.GUIOptions.PullSheetLocationType.First2
                        Fields("Location1").Value = _Resident.Location1.Trim & " " & _Resident.Location2.Trim
                    Case libLockdown.UserOptions.GUIOptions.PullSheetLocationType.First3
                        Fields("Location1").Value = _Resident.Location1.Trim & " " & _Resident.Location2.Trim & " " & _Resident.Location3.Trim
                    Case libLockdown.UserOptions.GUIOptions.PullSheetLocationType.First4
                        Fields("Location1").Value = _Resident.Location1.Trim & " " & _Resident.Location2.Trim & " " & _Resident.Location3.Trim & " " & _Resident.Location4.Trim
                    Case Else
                        Fields("Location1").Value = _Resident.Location1.Trim
                End Select
            End If

            ' PageHeader_Format checks this field to decide whether a resident has been fetched.
            Fields("ResidentSSN").Value = _Resident.SSNString
        End If

    End Sub
    ''' <summary>
    ''' Totals come from Detail_Format and ghResident.
    ''' </summary>
    Private Sub ReportFooter_Format(sender As Object, e As EventArgs) Handles ReportFooter.Format
        lblTotalQty.Text = _TotalQty & " Items"
        lblNumResidents.Text = _NumOrders.ToString & " Resident Order(s)"
    End Sub

    ''' <summary>
    ''' Declares the unbound fields that FetchData fills and the format handlers read.
    ''' </summary>
    Private Sub rptINVCustomerResPullDetail_DataInitialize(sender As Object, e As EventArgs) Handles MyBase.DataInitialize
        Fields.Add("ResidentSSN")
        Fields.Add("Location1")
        Fields.Add("LocationText")
        Fields.Add("SubLocation")
        Fields.Add("GrandTotals")
    End Sub
    ''' <summary>
    ''' Prints the location's items as three parallel multi-line columns, then clears the aggregate
    ''' and counter so the next location starts empty.
    ''' </summary>
    Private Sub GroupFooter1_Format(sender As Object, e As EventArgs) Handles GroupFooter1.Format


        lblLocationTotals.Text = "Totals for Location " & _CurrentLocation & " :"
        txtLocationTotalQty.Text = _LocationQty

        _LocationDetails.ActivateFilter("", "VendorProductID ASC, ProductOrderCode ASC", DataViewRowState.CurrentRows)

        Dim bHasLines As Boolean = False
        txtLocationQty.Text = ""
        txtLocationCode.Text = ""
        txtLocationDescription.Text = ""

        For Each invD As InventoryDetail In _LocationDetails
            ' Adds a line break before every row except the first, keeping quantity, code and
            ' description aligned line by line.
            If bHasLines = True Then
                txtLocationQty.Text &= vbCrLf
                txtLocationCode.Text &= vbCrLf
                txtLocationDescription.Text &= vbCrLf


            End If

            txtLocationQty.Text &= invD.QtyOrdered
            txtLocationCode.Text &= invD.ProductOrderCode
            txtLocationDescription.Text &= invD.PurchaseName
            bHasLines = True

        Next
        _LocationDetails.Clear()

        _LocationQty = 0
        If Not Globals.GlobalSettings.UserOptions.IXVELIOUseSpecialPicklistSorting("") Then
            GroupFooter1.KeepTogether = True
        Else
            GroupFooter1.KeepTogether = False

        End If

    End Sub

    ''' <summary>
    ''' In special mode the label is LocationText, otherwise Location1. _CurrentLocation keeps this
    ''' label for the footer; if no resident is current, the previous label carries over.
    ''' </summary>
    Private Sub GroupHeader1_Format(sender As Object, e As EventArgs) Handles GroupHeader1.Format
        If _Resident IsNot Nothing Then
            If Globals.GlobalSettings.UserOptions.IXVELIOUseSpecialPicklistSorting("") Then
                lblLocation.Text = Fields("LocationText").Value
            Else
                lblLocation.Text = Fields("Location1").Value
            End If
            If Globals.GlobalSettings.UserOptions.AlternatePullSheetReport("") Then GroupHeader1.Visible = False Else GroupHeader1.Visible = True
        End If
        _CurrentLocation = lblLocation.Text


    End Sub

    ''' <summary>
    ''' _NumOrders counts these headers, so it equals the number of resident groups formatted.
    ''' </summary>
    Private Sub ghResident_Format(sender As Object, e As EventArgs) Handles ghResident.Format

        If _Resident IsNot Nothing Then
            lblID.Text = _Resident.SSNString
            lblName.Text = _Resident.Name
            txtResLocation.Text = _Resident.DisplayLocation

            _NumOrders += 1
            If Globals.GlobalSettings.UserOptions.AlternatePullSheetReport("") Then ghResident.Visible = False Else ghResident.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' Shown only in special mode when SubLocation has a value, with page breaks before and after.
    ''' It prints the sublocation aggregate in key order, then resets it and its counter.
    ''' </summary>
    Private Sub gfSubLocation_Format(sender As Object, e As EventArgs) Handles gfSubLocation.Format

        If Fields("SubLocation").Value IsNot Nothing AndAlso Globals.GlobalSettings.UserOptions.IXVELIOUseSpecialPicklistSorting("") Then
            gfSubLocation.Visible = True
            gfSubLocation.NewPage = GrapeCity.ActiveReports.SectionReportModel.NewPage.BeforeAfter
            gfSubLocation.KeepTogether = False

        Else
            gfSubLocation.Visible = False
            gfSubLocation.NewPage = GrapeCity.ActiveReports.SectionReportModel.NewPage.None
            gfSubLocation.KeepTogether = True
        End If
        Dim qty As New Text.StringBuilder
        Dim item As New Text.StringBuilder
        Dim desc As New Text.StringBuilder
        Dim enumerator As IDictionaryEnumerator = _SubLocationHash.GetEnumerator
        Do Until enumerator.MoveNext = False
            Dim m As SubLocationModel = enumerator.Value

            ' In a single-line If all colon-separated statements are conditional, so all three
            ' builders gain a break together.
            If qty.Length > 0 Then qty.Append(vbCrLf) : item.Append(vbCrLf) : desc.Append(vbCrLf)
            qty.Append(m.QtyOrdered)
            item.Append(m.ProductCode)
            desc.Append(m.PurchaseName)

        Loop
        lblSubLocationTotals.Text = "Totals for Location " & _CurrentSubLocation & " :"
        txtSubLocationQty.Text = qty.ToString
        txtSubLocationCode.Text = item.ToString
        txtSubLocationDescription.Text = desc.ToString
        txtSubLocationTotalQty.Text = _SubLocationTotalQty
        _SubLocationHash.Clear()
        _SubLocationTotalQty = 0

    End Sub

    ''' <summary>
    ''' Captures the footer label: the SubLocation field when set; otherwise empty in special mode,
    ''' or Location1 in other modes.
    ''' </summary>
    Private Sub ghSubLocation_Format(sender As Object, e As EventArgs) Handles ghSubLocation.Format

        If Fields("SubLocation").Value Is Nothing Then
            If Globals.GlobalSettings.UserOptions.IXVELIOUseSpecialPicklistSorting("") Then
                _CurrentSubLocation = ""
            Else
                _CurrentSubLocation = Fields("Location1").Value
            End If
        Else
            _CurrentSubLocation = Fields("SubLocation").Value
        End If


    End Sub

    ''' <summary>
    ''' Same layout as the sublocation footer but over the whole report, and visible only in special
    ''' mode. The grand aggregate and counter are cleared after printing.
    ''' </summary>
    Private Sub gfGrandTotals_Format(sender As Object, e As EventArgs) Handles gfGrandTotals.Format

        If Globals.GlobalSettings.UserOptions.IXVELIOUseSpecialPicklistSorting("") Then
            gfGrandTotals.Visible = True
            gfGrandTotals.NewPage = GrapeCity.ActiveReports.SectionReportModel.NewPage.BeforeAfter
            gfGrandTotals.KeepTogether = False

        Else
            gfGrandTotals.Visible = False
            gfGrandTotals.NewPage = GrapeCity.ActiveReports.SectionReportModel.NewPage.None
            gfGrandTotals.KeepTogether = True
        End If
        Dim qty As New Text.StringBuilder
        Dim item As New Text.StringBuilder
        Dim desc As New Text.StringBuilder
        Dim enumerator As IDictionaryEnumerator = _GrandTotalHash.GetEnumerator
        Do Until enumerator.MoveNext = False
            Dim m As SubLocationModel = enumerator.Value

            If qty.Length > 0 Then qty.Append(vbCrLf) : item.Append(vbCrLf) : desc.Append(vbCrLf)
            qty.Append(m.QtyOrdered)
            item.Append(m.ProductCode)
            desc.Append(m.PurchaseName)

        Loop
        lblSubLocationTotals.Text = "Totals for Location " & _CurrentSubLocation & " :"
        txtGTQuantity.Text = qty.ToString
        txtGTCode.Text = item.ToString
        txtGTDescription.Text = desc.ToString
        txtGTTotalQty.Text = _GrandTotalQty
        _GrandTotalHash.Clear()
        _GrandTotalQty = 0

    End Sub

#End Region

#Region "Subclasses"
    ''' <summary>
    ''' Mutable running total for one product code. Because it is a class, the instance stored in a
    ''' SortedList is the one updated through m.
    ''' </summary>
    Private Class SubLocationModel
        Private _QtyOrdered As Integer
        Private _ProductCode As String = ""
        Private _PurchaseName As String = ""
        Public Property QtyOrdered() As Integer
            Set(value As Integer)
                _QtyOrdered = value
            End Set
            Get
                Return _QtyOrdered
            End Get
        End Property

        Public Property ProductCode() As String
            Set(value As String)
                _ProductCode = value
            End Set
            Get
                Return _ProductCode
            End Get
        End Property

        Public Property PurchaseName() As String
            Set(value As String)
                _PurchaseName = value
            End Set
            Get
                Return _PurchaseName
            End Get
        End Property
        ''' <summary>
        ''' Starts the total at the first line's quantity.
        ''' </summary>
        Public Sub New(Qty As Integer, Code As String, [Name] As String)
            _QtyOrdered = Qty
            _ProductCode = Code
            _PurchaseName = [Name]
        End Sub
    End Class
#End Region

End Class
