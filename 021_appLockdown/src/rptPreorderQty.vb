''' <summary>
''' Builds an unbound report that lists each product with its preordered quantity, either as one
''' total per product or split across up to eight location columns. Callers set Site and Residents
''' before Invoices, because the Invoices setter loads the preorders for that site (or the
''' unassigned ones) and stamps each one with its resident's Location1 in an added Sort1 column.
''' Products supplies the enumerator that FetchData walks, one product per detail row. Detail_Format
''' counts matching preorders with filter strings on ProductID and Sort1 and adds each row's total
''' to _TotalQty, which the report footer prints. Headers and footers take the title, customer name,
''' site and a running page count kept here.
''' </summary>
Public Class rptPreorderQty

    ''' <summary>
    ''' Holds the preorders loaded by the Invoices setter; every quantity on the report is counted
    ''' from this list.
    ''' </summary>
    Dim _InvoiceDetails As New libLockdown.PreorderList
    Dim _InvoiceDetail As New libLockdown.Preorder
    ''' <summary>
    ''' Running sum of each detail row's quantity, printed by ReportFooter_Format.
    ''' </summary>
    Dim _TotalQty As Long
    Dim _Invoices As libLockdown.TransactionList
    Dim _Residents As New libLockdown.FinancialEntityList
    Dim _ResidentEnumerator As libLockdown.FinancialEntityList.EntityEnumerator
    Dim _Site As libLockdown.FinancialEntity

    Public Property Site As libLockdown.FinancialEntity
        Get
            Return _Site
        End Get
        Set(value As libLockdown.FinancialEntity)
            _Site = value
        End Set
    End Property

    ''' <summary>
    ''' An empty value shows all locations (or a single total); any other value limits every count
    ''' to preorders whose Sort1 equals it exactly.
    ''' </summary>
    Dim _Loc1 As String

    Public Property Loc1 As String
        Get
            Return _Loc1
        End Get
        Set(value As String)
            _Loc1 = value
        End Set
    End Property

    ''' <summary>
    ''' Index 0 is never shown: entries 1 to 8 fill the lblFac1 to lblFac8 headers and quantity
    ''' columns in order. This must be set whenever TelmerioOrderExportEnabled is on, since both
    ''' PageHeader_Format and Detail_Format read its Count.
    ''' </summary>
    Dim _Locations As ArrayList

    Public Property Locations As ArrayList
        Get
            Return _Locations
        End Get
        Set(value As ArrayList)
            _Locations = value
        End Set
    End Property


    Public Property Invoices As libLockdown.TransactionList
        Get
            Return _Invoices
        End Get
        Set(value As libLockdown.TransactionList)
            _Invoices = value
            ' Cleared before DBFind reloads it for the current Site.
            _InvoiceDetails.Clear()
            ' With a Site, the preorders for its EntityID are loaded; without one, the unassigned
            ' preorders are loaded with 0 as the key, so Site must be assigned before Invoices.
            If Not IsNothing(_Site) Then
                _InvoiceDetails.DBFind(False, libLockdown.PreorderList.DBFindEnum.dbfPreordersBySite, _Site.EntityID)
            Else
                _InvoiceDetails.DBFind(False, libLockdown.PreorderList.DBFindEnum.dbfUnassigned, 0)
            End If
            ' The column is added only when absent, since adding a second DataColumn with the same
            ' name to a DataTable throws.
            If Not _InvoiceDetails.BaseDataset.Tables(0).Columns.Contains("Sort1") Then
                _InvoiceDetails.BaseDataset.Tables(0).Columns.Add(New DataColumn("Sort1", GetType(String)))
            End If
            ' Each preorder's ordering entity is looked up in _Residents, so Residents must
            ' already hold those entities when Invoices is assigned; the resident's Location1
            ' becomes the Sort1 value that Detail_Format filters on.
            For Each _InvoiceDetail In _InvoiceDetails
                Dim _EntityID As Long
                Dim _Resident As libLockdown.FinancialEntity
                _EntityID = _InvoiceDetail.OrderEntityID
                _Resident = _Residents.Find(_EntityID)
                _InvoiceDetail.DataRow("Sort1") = _Resident.Location1
            Next
        End Set
    End Property

    Dim _Products As libLockdown.ProductList
    Dim _Product As libLockdown.Product
    Dim _ProductEnumerator As libLockdown.ProductList.ProductsEnumerator

    Public Property Products As libLockdown.ProductList
        Get
            Return _Products
        End Get
        Set(value As libLockdown.ProductList)
            _Products = value
            ' FetchData advances this enumerator, one product per detail row; it is obtained
            ' before DeactivateFilter is called.
            _ProductEnumerator = _Products.GetLockedEnumerator()
            _Products.DeactivateFilter()
        End Set
    End Property

    Dim _CustomerName As String

    Public Property CustomerName As String
        Get
            Return _CustomerName
        End Get
        Set(value As String)
            _CustomerName = value
        End Set
    End Property

    Dim _ShowBulkColumns As Boolean = False

    ''' <summary>
    ''' Flips after every filled detail row to alternate the row background.
    ''' </summary>
    Dim Shade As Boolean
    ''' <summary>
    ''' Counts formatted page footers, so it is still 0 while the first page header is formatted,
    ''' which PageHeader_Format relies on.
    ''' </summary>
    Dim _iPageNumber As Long = 0

    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Public Property Residents As libLockdown.FinancialEntityList
        Get
            Return _Residents
        End Get
        Set(value As libLockdown.FinancialEntityList)
            ' Must be assigned before Invoices, whose setter resolves each preorder's entity in
            ' this list.
            _Residents = value
            _ResidentEnumerator = _Residents.GetEnumerator()
        End Set
    End Property

    Dim _sTitle As String = ""

    Public Property Title As String
        Get
            Return _sTitle
        End Get
        Set(value As String)
            _sTitle = value
            ' The title also becomes the document name.
            Me.Document.Name = value
        End Set
    End Property

    Private Sub PageFooter_Format(sender As Object, e As EventArgs) Handles PageFooter.Format
        ' Incremented here, so it holds the number of the page whose footer is being formatted: 1
        ' on the first page.
        _iPageNumber += 1
        If Not IsNothing(_Site) Then
            lblSiteName.Text = "Confidential Property of " & _Site.Name
        Else
            ' Without a site, ReportFooterSettings fills lblSiteName instead.
            ReportFooterSettings(lblSiteName)
        End If
        lblPrintedByUser.Text = "Printed By: " & libLockdown.Globals.GlobalSettings.CurrentUser.UserName
        lblPage.Text = "Page " & _iPageNumber & " of "
        lblPrintDate.Text = "Printed " + Date.Today.ToShortDateString()
    End Sub

    Private Sub rptTransactions_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        ' Reset so the page count and the first-page header check start again for each run.
        _iPageNumber = 0
        FormatHeader(Me.ReportHeader)
        FormatPageFooter(PageFooter)
        FormatPageHeader(PageHeader)
    End Sub

    Private Sub PageHeader_Format(sender As Object, e As EventArgs) Handles PageHeader.Format
        lblTitlePerPage.Text = _sTitle
        ' The header always shows on the first page; on later pages the ShowReportHeaderFooter
        ' user option decides.
        If _iPageNumber = 0 Then
            PageHeader.Visible = True
        Else
            If libLockdown.Globals.GlobalSettings.UserOptions.ShowReportHeaderFooter Then
                PageHeader.Visible = True
            Else
                PageHeader.Visible = False
            End If
        End If
        ' All column headers are hidden first and only those the current layout needs are shown
        ' again, so a header from an earlier page does not stay visible.
        lblFac1.Visible = False
        lblFac2.Visible = False
        lblFac3.Visible = False
        lblFac4.Visible = False
        lblFac5.Visible = False
        lblFac6.Visible = False
        lblFac7.Visible = False
        lblFac8.Visible = False
        lblProductHeader.Visible = False
        lblProductHeaderSingleFac.Visible = False
        lblSingleFacQty.Visible = False



        If libLockdown.Globals.GlobalSettings.UserOptions.TelmerioOrderExportEnabled Then
            ' Locations(0) is not shown, so Count - 1 is the number of location columns; for
            ' example a Count of 4 gives 3 and fills lblFac1 to lblFac3.
            Dim PopulatedFacilities As Integer = _Locations.Count - 1
            If _Loc1 = "" Then
                'Displays all locations if no location is chosen
                Select Case PopulatedFacilities
                    ' Nine or more entries all fill the eight columns; entries past index 8 are
                    ' not shown.
                    Case Is >= 8
                        lblFac8.Text = _Locations(8)
                        lblFac8.Visible = True
                        lblFac7.Text = _Locations(7)
                        lblFac7.Visible = True
                        lblFac6.Text = _Locations(6)
                        lblFac6.Visible = True
                        lblFac5.Text = _Locations(5)
                        lblFac5.Visible = True
                        lblFac4.Text = _Locations(4)
                        lblFac4.Visible = True
                        lblFac3.Text = _Locations(3)
                        lblFac3.Visible = True
                        lblFac2.Text = _Locations(2)
                        lblFac2.Visible = True
                        lblFac1.Text = _Locations(1)
                        lblFac1.Visible = True
                    Case 7
                        lblFac7.Text = _Locations(7)
                        lblFac7.Visible = True
                        lblFac6.Text = _Locations(6)
                        lblFac6.Visible = True
                        lblFac5.Text = _Locations(5)
                        lblFac5.Visible = True
                        lblFac4.Text = _Locations(4)
                        lblFac4.Visible = True
                        lblFac3.Text = _Locations(3)
                        lblFac3.Visible = True
                        lblFac2.Text = _Locations(2)
                        lblFac2.Visible = True
                        lblFac1.Text = _Locations(1)
                        lblFac1.Visible = True
                    Case 6
                        lblFac6.Text = _Locations(6)
                        lblFac6.Visible = True
                        lblFac5.Text = _Locations(5)
                        lblFac5.Visible = True
                        lblFac4.Text = _Locations(4)
                        lblFac4.Visible = True
                        lblFac3.Text = _Locations(3)
                        lblFac3.Visible = True
                        lblFac2.Text = _Locations(2)
                        lblFac2.Visible = True
                        lblFac1.Text = _Locations(1)
                        lblFac1.Visible = True
                    Case 5
                        lblFac5.Text = _Locations(5)
                        lblFac5.Visible = True
                        lblFac4.Text = _Locations(4)
                        lblFac4.Visible = True
                        lblFac3.Text = _Locations(3)
                        lblFac3.Visible = True
                        lblFac2.Text = _Locations(2)
                        lblFac2.Visible = True
                        lblFac1.Text = _Locations(1)
                        lblFac1.Visible = True
                    Case 4
                        lblFac4.Text = _Locations(4)
                        lblFac4.Visible = True
                        lblFac3.Text = _Locations(3)
                        lblFac3.Visible = True
                        lblFac2.Text = _Locations(2)
                        lblFac2.Visible = True
                        lblFac1.Text = _Locations(1)
                        lblFac1.Visible = True
                    Case 3
                        lblFac3.Text = _Locations(3)
                        lblFac3.Visible = True
                        lblFac2.Text = _Locations(2)
                        lblFac2.Visible = True
                        lblFac1.Text = _Locations(1)
                        lblFac1.Visible = True
                    Case 2
                        lblFac2.Text = _Locations(2)
                        lblFac2.Visible = True
                        lblFac1.Text = _Locations(1)
                        lblFac1.Visible = True
                    Case 1
                        lblFac1.Text = _Locations(1)
                        lblFac1.Visible = True
                End Select
                ' The multi-column product header is used only when all locations are shown; a
                ' chosen location or the option being off uses the single-quantity header.
                lblProductHeader.Visible = True
            Else
                lblProductHeaderSingleFac.Visible = True
                lblSingleFacQty.Visible = True
            End If
        Else
            lblProductHeaderSingleFac.Visible = True
            lblSingleFacQty.Visible = True


        End If
        ' Made visible from the second page on; this code never hides it again.
        If _iPageNumber > 0 Then
            lblTitlePerPage.Visible = True
        End If

    End Sub

    Private Sub ReportHeader_Format(sender As Object, e As EventArgs) Handles ReportHeader.Format
        lblTitle.Text = _sTitle
        lblCustomerName.Text = _CustomerName
    End Sub

    Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format
        Dim Qty As Long
        ' _Product is Nothing once FetchData has run out of products, so nothing is filled then.
        If Not IsNothing(_Product) Then
            If _Loc1 = "" Then
                ' Three layouts: all locations with the option on gives one column per location
                ' plus a row total; all locations with it off gives one total; a chosen _Loc1
                ' gives the count for that location only.
                If libLockdown.Globals.GlobalSettings.UserOptions.TelmerioOrderExportEnabled Then
                    SwitchLabels(True)
                    Dim PopulatedFacilities As Integer = _Locations.Count - 1
                    ' Each column is filled only when its index is within PopulatedFacilities,
                    ' matching the headers PageHeader_Format shows; with 3, lblFac1Qty to
                    ' lblFac3Qty are set and the rest are not touched.
                    If PopulatedFacilities > 0 Then
                        ' The location text, with single quotes doubled, is placed inside single
                        ' quotes in the filter and must equal a Sort1 value exactly.
                        _InvoiceDetails.GetItemCount("ProductID = " & _Product.ProductID & " AND Sort1 = '" & Convert.ToString(_Locations(1)).Replace("'", "''") & "'", Qty, True)
                        lblFac1Qty.Text = Qty
                        lblFac1Qty.Visible = True
                    End If
                    If PopulatedFacilities > 1 Then
                        _InvoiceDetails.GetItemCount("ProductID = " & _Product.ProductID & " AND Sort1 = '" & Convert.ToString(_Locations(2)).Replace("'", "''") & "'", Qty, True)
                        lblFac2Qty.Text = Qty
                        lblFac2Qty.Visible = True
                    End If
                    If PopulatedFacilities > 2 Then
                        _InvoiceDetails.GetItemCount("ProductID = " & _Product.ProductID & " AND Sort1 = '" & Convert.ToString(_Locations(3)).Replace("'", "''") & "'", Qty, True)
                        lblFac3Qty.Text = Qty
                        lblFac3Qty.Visible = True
                    End If
                    If PopulatedFacilities > 3 Then
                        _InvoiceDetails.GetItemCount("ProductID = " & _Product.ProductID & " AND Sort1 = '" & Convert.ToString(_Locations(4)).Replace("'", "''") & "'", Qty, True)
                        lblFac4Qty.Text = Qty
                        lblFac4Qty.Visible = True
                    End If
                    If PopulatedFacilities > 4 Then
                        _InvoiceDetails.GetItemCount("ProductID = " & _Product.ProductID & " AND Sort1 = '" & Convert.ToString(_Locations(5)).Replace("'", "''") & "'", Qty, True)
                        lblFac5Qty.Text = Qty
                        lblFac5Qty.Visible = True
                    End If
                    If PopulatedFacilities > 5 Then
                        _InvoiceDetails.GetItemCount("ProductID = " & _Product.ProductID & " AND Sort1 = '" & Convert.ToString(_Locations(6)).Replace("'", "''") & "'", Qty, True)
                        lblFac6Qty.Text = Qty
                        lblFac6Qty.Visible = True
                    End If
                    If PopulatedFacilities > 6 Then
                        _InvoiceDetails.GetItemCount("ProductID = " & _Product.ProductID & " AND Sort1 = '" & Convert.ToString(_Locations(7)).Replace("'", "''") & "'", Qty, True)
                        lblFac7Qty.Text = Qty
                        lblFac7Qty.Visible = True
                    End If
                    If PopulatedFacilities > 7 Then
                        _InvoiceDetails.GetItemCount("ProductID = " & _Product.ProductID & " AND Sort1 = '" & Convert.ToString(_Locations(8)).Replace("'", "''") & "'", Qty, True)
                        lblFac8Qty.Text = Qty
                        lblFac8Qty.Visible = True
                    End If
                    ' The row total counts the product across all loaded preorders, not only the
                    ' listed locations, so it can exceed the sum of the columns when some
                    ' preorders carry another Sort1.
                    _InvoiceDetails.GetItemCount("ProductID = " & _Product.ProductID, Qty, True)
                    lblProduct.Text = _Product.ShortDescription
                    lblTotalQtyAllFac.Text = Qty
                    lblProductAllFac.Text = _Product.ShortDescription
                    ' Every layout adds its row total to _TotalQty for the report footer.
                    _TotalQty += Qty
                Else
                    ' Single-quantity rows use a fixed detail height of 0.125.
                    Detail.Height = 0.125!
                    SwitchLabels(False)
                    _InvoiceDetails.GetItemCount("ProductID = " & _Product.ProductID, Qty, True)
                    lblProduct.Text = _Product.ShortDescription
                    lblQty.Text = Qty
                    _TotalQty += Qty
                End If
            Else
                SwitchLabels(False)
                Detail.Height = 0.125!
                ' Single quotes in _Loc1 are doubled so the text stays inside the quoted filter
                ' literal; for example A'B becomes A''B.
                _InvoiceDetails.GetItemCount("ProductID = " & _Product.ProductID & " AND Sort1 = '" & _Loc1.Replace("'", "''") & "'", Qty, True)
                lblProduct.Text = _Product.ShortDescription
                lblQty.Text = Qty
                _TotalQty += Qty
            End If


            ' Shade starts False and is read before it flips, so the first detail row is white and
            ' every second row is light grey.
            If Shade Then
                Detail.BackColor = Color.FromArgb(240, 240, 240)
            Else
                Detail.BackColor = Color.White
            End If
            Shade = Not Shade
            Detail.Visible = True

            lblCode.Text = _Product.OrderCode

        End If

    End Sub

    ''' <summary>
    ''' True shows the product and total labels used beside the per-location columns, together with
    ''' Line4; False shows the plain product and quantity pair. After each call exactly one of the
    ''' two sets is visible.
    ''' </summary>
    Private Sub SwitchLabels(ShowMultipleFacilities As Boolean)
        If ShowMultipleFacilities Then
            lblProduct.Visible = False
            lblQty.Visible = False
            lblProductAllFac.Visible = True
            lblTotalQtyAllFac.Visible = True
            lblTotalQtyAllFacLabel.Visible = True
            Line4.Visible = True
        Else
            lblProduct.Visible = True
            lblQty.Visible = True
            lblProductAllFac.Visible = False
            lblTotalQtyAllFac.Visible = False
            lblTotalQtyAllFacLabel.Visible = False
            Line4.Visible = False
        End If
    End Sub

    Private Sub rptTransactions_FetchData(sender As Object, eArgs As FetchEventArgs) Handles Me.FetchData
        ' Each successful MoveNext yields one detail row for the current product; when the
        ' enumerator is exhausted, EOF ends the data and _Product is cleared.
        If _ProductEnumerator.MoveNext Then
            eArgs.EOF = False
            _Product = _ProductEnumerator.Current
        Else
            eArgs.EOF = True
            _Product = Nothing
        End If
    End Sub


    Private Sub ReportFooter_Format(sender As Object, e As EventArgs) Handles ReportFooter.Format
        ' Shows the sum that Detail_Format built up across every product row.
        lblTotalQty.Text = _TotalQty
    End Sub
End Class
