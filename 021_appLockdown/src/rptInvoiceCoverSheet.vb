' Prints one cover sheet per invoice as an ActiveReports section report. Assigning Invoices
' creates the enumerator that the FetchData handler walks, one invoice per call. For each invoice,
' FetchData loads its detail lines, gathers commission totals and sums its taxes into shared
' fields, which Detail_Format then renders. The header, page header and footer handlers use a page
' counter that ReportStart resets and each page footer advances.
Imports libLockdown
Public Class rptInvoiceCoverSheet
	Private _Invoices As New InvoiceList
	''' <summary>
	''' Created only by the Invoices setter, so a list must be assigned before the report runs,
	''' because FetchData calls MoveNext on it.
	''' </summary>
	Private _InvoiceEnumerator As InvoiceList.InvoicesEnumerator

	''' <summary>
	''' Holds the invoice being printed; Nothing after the last one, which makes Detail_Format hide
	''' the detail section.
	''' </summary>
	Private _Invoice As Invoice
    Public Property Invoices As InvoiceList
        Get
            Return _Invoices
        End Get
        Set(ByVal value As InvoiceList)
            _Invoices = value
            _InvoiceEnumerator = _Invoices.GetEnumerator
        End Set
    End Property


    ''' <summary>
    ''' Per-invoice totals, refilled in FetchData and read in Detail_Format for the same record.
    ''' </summary>
    Private _CommissionTotal As Integer = 0
    Private _CommissionExempt As Integer = 0
    Private _CommissionableSales As Integer = 0
    Private _Taxes As Integer = 0

    Private _sPostOnlyName As String = ""
    Public Property PostOnlyName As String
        Get
            Return _sPostOnlyName
        End Get
        Set(value As String)
            _sPostOnlyName = value
        End Set
    End Property

    ''' <summary>
    ''' Counts pages already finished: zero at ReportStart and raised by one in each page footer.
    ''' </summary>
    Private _iPageNumber As Long = 0
	Private _sTitle As String = ""
    Public Property Title As String
        Get
            Return _sTitle
        End Get
        Set(value As String)
            _sTitle = value
            ' Also names the report document, so the title follows it when the document is shown
            ' or exported.
            Me.Document.Name = value
        End Set
    End Property

    Private _sSubTitle As String = ""
    Public Property SubTitle As String
        Get
            Return _sSubTitle
        End Get
        Set(value As String)
            _sSubTitle = value
        End Set
    End Property

    Private Sub PageFooter_Format(sender As Object, e As EventArgs) Handles PageFooter.Format
        _iPageNumber += 1L
        ReportFooterSettings(lblSiteName)
        lblPage.Text = "Page " & _iPageNumber & " of "
        lblPrintDate.Text = "Printed " & Today.ToShortDateString
    End Sub

    Private Sub rptTransactions_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        _iPageNumber = 0
        FormatHeader(ReportHeader)
        FormatPageFooter(PageFooter)
        FormatPageHeader(PageHeader)
    End Sub

    Private Sub PageHeader_Format(sender As Object, e As EventArgs) Handles PageHeader.Format
        lblTitlePerPage.Text = _sTitle
        ' The page header formats before that page's footer, so a count of zero means the first
        ' page, whose header always shows; later pages follow the user option.
        If _iPageNumber = 0 Then
            PageHeader.Visible = True
        Else
            PageHeader.Visible = GlobalSettings.UserOptions.ShowReportHeaderFooter
        End If
        If _iPageNumber > 0 Then
            lblTitlePerPage.Visible = True
        End If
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
        If _Invoice IsNot Nothing Then
            Me.Detail.Visible = True
            lblReference.Text = _Invoice.Reference
            lblDate.Text = _Invoice.DateFinalized.ToShortDateString
            lblSubtotal.Text = MoneyFormat(_Invoice.SubTotalAmount)
            lblComment.Text = ""

            Dim itaxTotal As Integer
            ' The post-only name and the invoice comment are printed only while this user option
            ' is on.
            If GlobalSettings.UserOptions.PostOnlyRestrictionOnInvoices Then
                lblComment.Text &= _sPostOnlyName
                lblComment.Text &= _Invoice.Comment & vbNewLine
            End If
            lblComment.Text &= "Sub Total = " & MoneyFormat(_Invoice.SubTotalAmount)
            If _Taxes > 0 Then
                lblComment.Text &= vbNewLine & vbNewLine & "Taxes = " & MoneyFormat(_Taxes)
            End If

            If _CommissionTotal > 0 Then
                lblTaxLabel.Text = "Taxes & Fees:"
                lblComment.Text &= vbNewLine & vbNewLine & "Commissionable Sales = " & MoneyFormat(_CommissionableSales)
                lblComment.Text &= vbNewLine & "Exempt from Commission = " & MoneyFormat(_CommissionExempt)
                ' A CommissionPercent of 15 becomes 0.15, printed as a plain number rather than as
                ' money.
                Dim dRate As Double = _Invoice.CommissionPercent / 100
                lblComment.Text &= vbNewLine & "Commission Rate = " & dRate
                lblComment.Text &= vbNewLine & "Total Commission Transferred = " & MoneyFormat(_CommissionTotal)
            End If

            ' Example: taxes of 150 plus commission of 30 show 180 on the tax line, beside the
            ' invoice's own total amount.
            itaxTotal = _Taxes + _CommissionTotal

            lblTaxAmount.Text = MoneyFormat(itaxTotal)
            lblTotalAmount.Text = MoneyFormat(_Invoice.TotalAmount)
        Else
            Detail.Visible = False
        End If
    End Sub

    Private Sub rptTransactions_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        Dim bFound As Boolean

        ' Each call advances one invoice; setting EOF to True ends the report.
        bFound = _InvoiceEnumerator.MoveNext
        If bFound Then
            eArgs.EOF = False
            _Invoice = _InvoiceEnumerator.Current

            Dim oTransactions As InvoiceDetailList
            oTransactions = New InvoiceDetailList
            oTransactions.DBFind(True, InvoiceDetailList.DBFindEnum.ByInvoiceID, _Invoice.InvoiceID)

            ' The call is passed _CommissionTotal and _CommissionExempt, which Detail_Format reads
            ' afterwards.
            oTransactions.GetTotals("", 0, 0, 0, 0, 0, True, False, False, 0, _CommissionTotal, False, True, 0, 0, 0, _CommissionExempt)

            ' Sums the invoice's four tax amounts; for example 100, 50, 0 and 0 give 150.
            _Taxes = _Invoice.TaxAmount + _Invoice.TaxAmount2 + _Invoice.TaxAmount3 + _Invoice.TaxAmount4

            If _Invoices.Count > 0 Then
                ' While the list has entries, each detail section starts on a new page, giving one
                ' sheet per invoice.
                Me.Detail.NewPage = GrapeCity.ActiveReports.SectionReportModel.NewPage.Before
            End If
        Else
            eArgs.EOF = True
            _Invoice = Nothing
        End If
    End Sub
End Class
