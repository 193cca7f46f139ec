' Produces a section report listing residents with their invoice totals and line messages.
' FetchData advances a resident enumerator, giving one detail record per resident. Detail_Format
' then narrows the shared invoice detail collection to that resident and the optional product
' clause, sums its costs and builds the comment text. The running amount and invoice count it
' accumulates are printed by the report footer. The page header and footer share a page counter,
' which is reset at report start and increased in the footer.
Imports GrapeCity.ActiveReports
Imports libLockdown

Partial Public Class rptInvoiceResidents

    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As EventArgs) Handles PageFooter.Format
        ' The first footer formatted therefore shows "Page 1 of ", while PageHeader_Format treats
        ' a counter of 0 as the first page.
        _iPageNumber += 1
        ReportFooterSettings(lblSiteName)
        lblPage.Text = "Page " & _iPageNumber & " of "
        lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString()
    End Sub

    Private Sub rptTransactions_ReportStart(ByVal sender As Object, ByVal e As EventArgs) Handles Me.ReportStart
        _NumOrders = 0
        _iPageNumber = 0
        FormatHeader(ReportHeader) '---- formats for headerorder 
        FormatPageFooter(PageFooter) '---- formats for footer
        FormatPageHeader(PageHeader)
        ' An empty filter keeps all current rows, sorted by OrderEntityID.
        _InvoiceDetails.ActivateFilter("", "OrderEntityID ASC", DataViewRowState.CurrentRows)
    End Sub

    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As EventArgs) Handles PageHeader.Format
        lblTitlePerPage.Text = _sTitle
        ' The first page always shows the header; later pages follow the user's header/footer
        ' option.
        If _iPageNumber = 0 Then
            lblPageSubTitle.Visible = False
            PageHeader.Visible = True
        Else
            PageHeader.Visible = GlobalSettings.UserOptions.ShowReportHeaderFooter
        End If

        If _iPageNumber > 0 Then
            lblTitlePerPage.Visible = True
            If _sPageSubtitle.Length > 0 Then
                lblPageSubtitle.Text = _sPageSubtitle
                lblPageSubtitle.Visible = True
            Else
                lblPageSubtitle.Visible = False
            End If
        End If
    End Sub

    Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As EventArgs) Handles ReportHeader.Format
        lblTitle.Text = _sTitle
        If _sSubTitle.Length > 0 Then
            lblSubtitle.Text = _sSubTitle
            lblSubtitle.Visible = True
        Else
            lblSubtitle.Visible = False
        End If
    End Sub
    Private Sub Detail_Format(ByVal sender As Object, ByVal e As EventArgs) Handles Detail.Format
        If _Resident IsNot Nothing Then
            lblID.Text = _Resident.ResidentIDString
            lblName.Text = _Resident.Name
            lblLocation.Text = _Resident.DisplayLocation
            lblInactive.Visible = Not _Resident.IsActive
            Dim CurCost, TotalCost, CurOrigCost, TotalOrigCost As Long

            ' For EntityID 42 the filter starts "OrderEntityID = 42", followed by whatever product
            ' clause _ProductIDInFilter holds, and GetTotals fills the four totals by reference.
            _InvoiceDetails.GetTotals("OrderEntityID = " & _Resident.EntityID & _ProductIDInFilter, 0, CurCost, TotalCost, CurOrigCost, TotalOrigCost, True, False)
            _InvoiceDetails.ActivateFilter("OrderEntityID = " & _Resident.EntityID & _ProductIDInFilter, "LineMessage ASC")
            ' A resident is hidden only when a product clause is set and their total is zero.
            If TotalCost <> 0 OrElse _ProductIDInFilter.Length = 0 Then
                Detail.Visible = True
                Dim sText As String = ""
                Dim sPrev As String = ""
                ' Keyed by InvoiceID, so list.Count is the number of distinct invoices for this
                ' resident.
                Dim list As New Hashtable
                For Each cm As InvoiceDetail In _InvoiceDetails
                    If Not list.ContainsKey(cm.InvoiceID) Then list.Add(cm.InvoiceID, cm)
                    ' Rows are sorted by LineMessage, so repeats sit together; messages
                    ' "A","A","B" yield "A" and "B" on two lines.
                    If cm.LineMessage.Trim.Length > 0 AndAlso cm.LineMessage.Trim <> sPrev Then
                        If sText.Length > 0 Then sText &= vbCrLf
                        sText &= cm.LineMessage.Trim
                        sPrev = cm.LineMessage.Trim
                    End If
                Next
                txtComment.Text = sText
                _InvoiceDetails.DeactivateFilter()
                lblAmount.Text = MoneyFormat(TotalCost)
                lblQty.Text = TotalOrigCost.ToString
                _TotalAmount += TotalCost
                ' The invoice count is summed across residents and shown in the report footer.
                _NumOrders += list.Count
            Else
                Detail.Visible = False
            End If
        End If
    End Sub
    Private Sub rptTransactions_FetchData(sender As System.Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        ' When the enumerator is exhausted, _Resident is cleared so Detail_Format writes nothing.
        If _ResidentEnumerator.MoveNext() Then
            eArgs.EOF = False
            '---- Note: Risky Business, it is possible for others to change the info between moveNext and Current. We should pass the entity never index
            _Resident = _ResidentEnumerator.Current
        Else
            eArgs.EOF = True
            _Resident = Nothing
        End If
    End Sub


    Private Sub ReportFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportFooter.Format
        lblTotalAmount.Text = MoneyFormat(_TotalAmount)
        lblNumResidents.Text = _NumOrders.ToString & " Resident Order(s)"
    End Sub


End Class
