' Lays out a list of batch order export line items with alternating row shading, drawing each row
' from an enumerator in FetchData. ReportStart resets the page counter and applies shared section
' formatting. FetchData stores the current item and a flag that Detail_Format reads. The footer
' counts pages, and the page header reads that count to tell the first page apart.
Imports libLockdown

Public Class rptCalrevelBatchOrderExport
    Private Sub PageFooter_Format(sender As Object, e As EventArgs) Handles PageFooter.Format
        ' The page header formats before this footer, so it sees 0 on the first page and 1 or more
        ' afterwards.
        _iPageNumber += 1
        ReportFooterSettings(lblSiteName)
        lblPage.Text = "Page " & _iPageNumber & " of "
        lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString
    End Sub

    Private Sub rptTransactions_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        _iPageNumber = 0
        FormatHeader(ReportHeader)
        FormatPageFooter(PageFooter)
        FormatPageHeader(PageHeader)
    End Sub

    Private Sub PageHeader_Format(sender As Object, e As EventArgs) Handles PageHeader.Format
        lblTitlePerPage.Text = _sTitle
        ' The first page's header is always shown; on later pages the user option decides.
        If _iPageNumber = 0 Then
            PageHeader.Visible = True
        Else
            PageHeader.Visible = GlobalSettings.UserOptions.ShowReportHeaderFooter()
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
        ' The flag flips on every detail row, so consecutive rows alternate between light grey and
        ' white.
        If _Shade Then
            Detail.BackColor = Color.FromArgb(240, 240, 240)
        Else
            Detail.BackColor = Color.White
        End If
        _Shade = Not _Shade

        If _ProcessItem Then
            lblRef.Text = _LineItem.Reference
            lblFacility.Text = _LineItem.Facility
            lblNumOrders.Text = _LineItem.NumberOfOrders
            lblAmount.Text = MoneyFormat(_LineItem.Amount)
        End If
    End Sub

    Private Sub rptTransactions_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        ' Setting EOF to False makes the report render one more detail section for the stored
        ' item; once MoveNext fails, the flag stops Detail_Format from filling labels.
        If _ReportItemsEnumerator.MoveNext = True Then
            eArgs.EOF = False
            _LineItem = CType(_ReportItemsEnumerator.Current, CalrevelBatchOrderExport.ReportItem)
            _ProcessItem = True
        Else
            eArgs.EOF = True
            _ProcessItem = False
        End If
    End Sub

End Class
