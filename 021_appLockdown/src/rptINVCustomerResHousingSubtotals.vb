' Builds a retail summary report with one row per resident Location1: each resident's invoice
' total and a count of one order are added to that location's subtotal. Setting Invoices loads the
' customer entity and inventory detail rows for each transaction, keeps one resident per SSNString
' and sorts residents by location and then name. ReportStart walks the sorted residents to build
' the subtotal list and the grand totals, then opens an enumerator over that list. FetchData
' advances the enumerator into _SubTotal, and Detail_Format prints it, so Invoices must be set
' before the report runs.
Imports libLockdown

Public Class rptINVCustomerResHousingSubtotals
    Inherits GrapeCity.ActiveReports.SectionReport
    Private _Residents As New CustomerEntityList
    Private _Resident As CustomerEntity
    Private _InvoiceDetails As New InventoryDetailList
    Private _Invoices As TransactionList
    Private _TotalAmount As Long
    Private _NumOrders As Long
    Private _SubTotals As New ArrayList
    ''' <summary>
    ''' Used in two ways: while ReportStart runs it holds the location being added up, and
    ''' afterwards it holds the row that FetchData has fetched.
    ''' </summary>
    Private _SubTotal As _LocationSums
    Private _SubTotalEnumerator As IEnumerator
    Public _CustomerEntities As New CustomerEntityList

    Private _CustomerName As String
    Private _iPageNumber As Long = 0
    Private _sTitle As String = ""
    Private _sSubTitle As String = ""

    ''' <summary>
    ''' Index in _SubTotals of the subtotal that ReportStart is adding to.
    ''' </summary>
    Private cp As Integer


    Public Property PickColumnEnabled() As Boolean
        Get
            Return linePick.Visible
        End Get
        Set(value As Boolean)
            linePick.Visible = value
            ' The visible pick column takes the left edge, so the location label moves right and
            ' narrows, and its header label follows it.
            If linePick.Visible Then
                lblLocation.Left = 0.438
                lblLocation.Width = 1.688
            Else
                lblLocation.Left = 0.125
                lblLocation.Width = 2
            End If
            lblLocationHDR.Left = lblLocation.Left
        End Set
    End Property
    Public Property CustomerName() As String
        Get
            Return _CustomerName
        End Get
        Set(value As String)
            _CustomerName = value
        End Set
    End Property
    Public Property Invoices() As TransactionList
        Get
            Return _Invoices
        End Get
        Set(value As TransactionList)
            _Invoices = value
            Dim iTransaction As Transaction
            Dim resident As CustomerEntity
            Dim n As Integer = 0

            _Residents.Clear()
            _InvoiceDetails.Clear()
            _CustomerEntities.Clear()

            For Each iTransaction In _Invoices
                'Access Transactions and their corresponding Resident first
                _CustomerEntities.DBFind(False, CustomerEntityList.DBFindEnum.ByTransactionID, iTransaction.TransactionID)
                _InvoiceDetails.DBFind(False, InventoryDetailList.DBFindEnum.ByTransactionID, iTransaction.TransactionID)
                ' If the first lookup added no rows, the same lookup runs once more before the
                ' count is saved for the next transaction.
                If _InvoiceDetails.Count = n Then
                    _InvoiceDetails.DBFind(False, InventoryDetailList.DBFindEnum.ByTransactionID, iTransaction.TransactionID)
                End If
                n = _InvoiceDetails.Count
            Next

            'Populate _Residents with the Distinct Residents (no duplicates)
            For Each resident In _CustomerEntities
                ' Residents are matched by SSNString rather than by entity ID, so several
                ' CustomerEntity rows for one person give a single resident.
                If _Residents.Find(CustomerEntityList.FindEnum.BySSNString, resident.SSNString) Is Nothing Then
                    _CustomerEntities.CopyInto(_Residents.BaseDataset(), "CustomerEntityID = " & resident.CustomerEntityID, DataViewRowState.CurrentRows)
                End If
            Next
            ' The sort on Location1 first puts residents of the same location next to each other,
            ' which the subtotal merge in ReportStart depends on.
            _Residents.ActivateFilter("", "Location1 ASC, Location2 ASC, Location3 ASC, Location4 ASC, LastName ASC, FirstName ASC", DataViewRowState.CurrentRows)
        End Set
    End Property
    Public Property Title() As String
        Get
            Return _sTitle
        End Get
        Set(ByVal value As String)
            _sTitle = value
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
    Public Sub New()
        InitializeComponent()
    End Sub
    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter.Format

        _iPageNumber += 1
        ReportFooterSettings(lblSiteName)
        lblPage.Text = "Page " & _iPageNumber & " of "
        lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString

    End Sub

    Private Sub rptTransactions_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart
        Dim lSubTotal, lTaxes, lTotal, lItemCount As Long

        _iPageNumber = 0
        FormatHeader(ReportHeader)
        FormatPageFooter(PageFooter)
        FormatPageHeader(PageHeader)

        For Each _Resident In _Residents

            ' Narrows _CustomerEntities to every entity row for this person, so their invoice
            ' details are totalled together.
            _CustomerEntities.ActivateFilter("SSNString = '" & _Resident.SSNString & "'")  'Get only the Customer Entity records that are associated with this resident

            Dim lFilter As String = ""
            'Create Filter for corresponding Invoice Details
            For Each Resident In _CustomerEntities
                If lFilter.Trim.Length < 1 Then
                    lFilter = "CustomerEntityID = " & Resident.CustomerEntityID()
                Else
                    lFilter = lFilter & " OR CustomerEntityID = " & Resident.CustomerEntityID()
                End If
            Next
            _InvoiceDetails.GetResidentTotals(lFilter, lSubTotal, lTaxes, lTotal, lItemCount, True)

            ' Only the last subtotal is compared, so this works only because residents are sorted
            ' by Location1. For residents at A, A, B with totals 100, 50 and 30, the result is (A,
            ' 150, 2) and (B, 30, 1), with a total of 180 over 3 orders.
            If _SubTotals.Count > 0 AndAlso _SubTotal.location = _Resident.Location1 Then
                ' _LocationSums is a structure, so the ArrayList hands out a copy, and the changed
                ' copy must be written back at cp.
                _SubTotal = _SubTotals(cp)
                _SubTotal.Sum += lTotal
                _SubTotal.Orders += 1
                _SubTotals(cp) = _SubTotal
            Else
                _SubTotal.location = _Resident.Location1
                _SubTotal.Sum = lTotal
                _SubTotal.Orders = 1
                ' Saves the new subtotal's index before it is added, because Add appends it at the
                ' old Count.
                cp = _SubTotals.Count
                _SubTotals.Add(_SubTotal)
            End If
            _InvoiceDetails.DeactivateFilter()
            _TotalAmount += lTotal
            _NumOrders += 1
        Next
        ' FetchData reads from this enumerator, so ReportStart must finish before the first fetch.
        _SubTotalEnumerator = _SubTotals.GetEnumerator
    End Sub

    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format
        lblTitlePerPage.Text = _sTitle

        ' The first page always shows the header, and later pages follow the user's option.
        If _iPageNumber = 0 Then
            PageHeader.Visible = True
        Else
            PageHeader.Visible = GlobalSettings.UserOptions.ShowReportHeaderFooter
        End If
        If _iPageNumber > 0 Then lblTitlePerPage.Visible = True
    End Sub
    Private Sub ReportHeader_Format(sender As Object, e As EventArgs) Handles ReportHeader.Format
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
        ' An Orders value of -1 is the marker that FetchData sets once the subtotals run out, and
        ' it hides the detail row.
        If _SubTotal.Orders <> -1 Then

            lblLocation.Text = _SubTotal.location
            lblOrders.Text = _SubTotal.Orders
            lblAmount.Text = MoneyFormat(_SubTotal.Sum)
            Detail.Visible = True
        Else
            Detail.Visible = False
        End If
    End Sub

    Private Sub rptTransactions_FetchData(ByVal sender As System.Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles MyBase.FetchData
        If _SubTotalEnumerator.MoveNext Then
            eArgs.EOF = False
            _SubTotal = _SubTotalEnumerator.Current
        Else
            eArgs.EOF = True
            ' Sets the end-of-data marker that Detail_Format checks for.
            _SubTotal.Orders = -1
        End If
    End Sub

    Private Sub ReportFooter_Format(sender As Object, e As EventArgs) Handles ReportFooter.Format
        ' Adds the retail total to whatever text the label already holds.
        lblTotalAmount.Text = lblTotalAmount.Text & " Retail:  " & MoneyFormat(_TotalAmount)
        lblNumResidents.Text = _NumOrders.ToString & " Resident Order(s)"
    End Sub

    Private Structure _LocationSums
        Dim location As String
        Dim Sum As Long
        Dim Orders As Integer
    End Structure
End Class
