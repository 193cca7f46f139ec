' Builds a product summary report for an invoice from the InvoiceDetails list, using ActiveReports
' with data supplied by the report's own code. FetchData walks the list one row at a time and
' publishes each row's ProductID. Detail_Format adds each row's quantity, amount and tax to group
' accumulators. GroupFooter1 prints those sums, adds them to the grand totals and clears them.
' ReportFooter then prints the grand totals.
Imports GrapeCity.ActiveReports
Imports libLockdown

Public Class rptINVProductList2
    Public InvoiceDetails As New InvoiceDetailList
    ''' <summary>
    ''' Starts at -1 so the first FetchData call moves it to row 0.
    ''' </summary>
    Private _iIndex As Long = -1
    ''' <summary>
    ''' Running sums for the current group, printed and cleared by GroupFooter1_Format.
    ''' </summary>
    Dim _GroupQty As Long
    Dim _GroupPrice As Long
    Dim _GroupTotal As Long
    Dim _GroupProductID As Long
    Dim _GroupTax As Long
    ''' <summary>
    ''' Grand totals built from the printed group footers and shown in the report footer.
    ''' </summary>
    Dim _TotalPrice As Long
    Dim _TotalTax As Long
    Private _iPageNumber As Long = 0

    Private _sTitle As String = ""
    Public Property Title() As String
        Get
            Return _sTitle
        End Get
        Set(ByVal Value As String)
            _sTitle = Value
            ' Setting the title also names the generated document.
            Me.Document.Name = Value
        End Set
    End Property

    Private _sSubTitle As String = ""
    Public Property SubTitle() As String
        Get
            SubTitle = _sSubTitle
        End Get
        Set(ByVal Value As String)
            _sSubTitle = Value
        End Set
    End Property

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub PageFooter_Format(sender As Object, e As EventArgs) Handles PageFooter.Format
        ' The counter is cleared in ReportStart and incremented before it is printed, so the first
        ' footer reads page 1.
        _iPageNumber += 1
        Call ReportFooterSettings(lblSiteName)

        lblPage.Text = "Page " & _iPageNumber & " of "
        lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString
    End Sub

    Private Sub rptTransactions_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        _iPageNumber = 0
        Call FormatHeader(ReportHeader)
        Call FormatPageFooter(PageFooter)
        Call FormatPageHeader(PageHeader)
    End Sub

    Private Sub PageHeader_Format(sender As Object, e As EventArgs) Handles PageHeader.Format
        lblTitlePerPage.Text = _sTitle
        ' The page footer has not run yet when the first header formats, so the counter is still 0
        ' then. The first header is always shown, and later headers follow the user option.
        If _iPageNumber = 0 Then
            PageHeader.Visible = True
        Else
            PageHeader.Visible = Globals.GlobalSettings.UserOptions.ShowReportHeaderFooter
        End If
        If _iPageNumber > 0 Then lblTitlePerPage.Visible = True
    End Sub

    Private Sub ReportHeader_Format(sender As Object, e As EventArgs) Handles ReportHeader.Format
        lblTitle.Text = _sTitle
        If _sSubTitle.Length > 0 Then
            lblSubTitle.Text = _sSubTitle
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False
        End If
    End Sub

    Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format
        If InvoiceDetails.Count > _iIndex Then
            Dim ID As InvoiceDetail = InvoiceDetails(CInt(_iIndex))
            _GroupProductID = ID.ProductID
            _GroupQty += ID.QtyShipped
            ' The price is overwritten on each row, so the group footer shows the last row's
            ' price. Rows of 2 and 3 units at 150 give a quantity of 5 and a total of 750.
            _GroupPrice = ID.ResidentPrice
            _GroupTotal += ID.QtyShipped * ID.ResidentPrice
            _GroupTax += ID.TaxAmount
        End If
    End Sub

    Private Sub rptTransactions_FetchData(sender As Object, eArgs As SectionReport.FetchEventArgs) Handles Me.FetchData
        ' The index advances before the check. With 3 rows, indexes 0 to 2 supply data, and the
        ' fourth call reaches 3 and ends the data.
        _iIndex += 1
        If InvoiceDetails.Count > _iIndex Then
            Dim ID As InvoiceDetail = InvoiceDetails(CInt(_iIndex))
            Fields("ProductID").Value = ID.ProductID
        Else

        End If
        If InvoiceDetails.Count > _iIndex Then
            eArgs.EOF = False
        Else
            eArgs.EOF = True
        End If
    End Sub


    Private Sub GroupFooter1_Format(sender As Object, e As EventArgs) Handles GroupFooter1.Format
        Dim p As libLockdown.Product = Globals.GlobalSettings.AllProducts.Find(libLockdown.ProductList.FindEnum.ByProductID, _GroupProductID)
        If Not p Is Nothing Then
            lblCode.Text = p.OrderCode
            lblProduct.Text = p.ShortDescription
            lblQty.Text = _GroupQty
            lblPrice.Text = MoneyFormat(_GroupPrice)
            lblExtendedPrice.Text = MoneyFormat(_GroupTotal)
            lblTax.Text = MoneyFormat(_GroupTax)
            _TotalPrice += _GroupTotal
            _TotalTax += _GroupTax
            GroupFooter1.Visible = True
        Else
            ' A product that is not found hides its footer and is left out of the grand totals.
            GroupFooter1.Visible = False
        End If

        ' The group sums are cleared in both branches, so the next group starts at zero.
        _GroupQty = 0
        _GroupPrice = 0
        _GroupTotal = 0
        _GroupTax = 0
    End Sub

    Private Sub rptINVProductList_DataInitialize(sender As Object, e As EventArgs) Handles Me.DataInitialize
        ' Registers the field that FetchData fills for each row.
        Fields.Add("ProductID")
    End Sub

    Private Sub ReportFooter_Format(sender As Object, e As EventArgs) Handles ReportFooter.Format
        lblTotalAmount.Text = MoneyFormat(_TotalPrice)
        lblTotalTax.Text = MoneyFormat(_TotalTax)
        ' Clearing the totals lets a rerun of the report start again from zero.
        _TotalPrice = 0
        _TotalTax = 0
    End Sub


    Private Sub GroupHeader1_Format(sender As Object, e As EventArgs) Handles GroupHeader1.Format

    End Sub
End Class
