' Fills an ACH detail report with one row per transaction. FetchData advances the shared
' _TransactionsEnumerator into _Transaction, and Detail.Format writes that transaction's date, ID,
' signed amount and entity details into the row. Each row's amount is added to the running
' _GrandTotal, which the report footer prints. ReportStart resets _iPageNumber, PageFooter
' increments it, and PageHeader reads it to decide whether the header shows.
Imports libLockdown

Partial Public Class rptDirectDepositACHDetails

    Private Sub PartnerACH_DetailFormat(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format

        Detail.Visible = True

        ' With no current transaction the row stays visible but none of its labels are set.
        If _Transaction Is Nothing Then Exit Sub

        Dim lstActiveRounds As New FinancialEntityList

        lblDate.Text = _Transaction.DatePosted.ToString("MM/dd/yyyy")
        lblTransactionID.Text = _Transaction.TransactionID
        lblAmount.Text = ""

        ' Revenue is looked up by the secondary entity and disbursement by the primary one. Any
        ' other bill type leaves the amount blank and the list empty, so the ID and name are
        ' cleared.
        If _Transaction.BillType = Transaction.BillTypeEnum.cRevenue Then
            lstActiveRounds.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, _Transaction.SecEntityID)

            ' Voided transactions use WriteAmount and others use ClrAmount. For example, a cleared
            ' disbursement of 50 shows -50.00 and lowers the total by 50.
            If _Transaction.IsVoided Then
                lblAmount.Text = MoneyFormat(_Transaction.WriteAmount)
                _GrandTotal += _Transaction.WriteAmount
            Else
                lblAmount.Text = MoneyFormat(_Transaction.ClrAmount)
                _GrandTotal += _Transaction.ClrAmount
            End If

        ElseIf _Transaction.BillType = Transaction.BillTypeEnum.cDisbursement Then
            lstActiveRounds.DBFind(True, FinancialEntityList.DBFindEnum.EntityID, _Transaction.PrimaryEntityID)

            If _Transaction.IsVoided Then
                lblAmount.Text = MoneyFormat(0 - _Transaction.WriteAmount)
                _GrandTotal -= _Transaction.WriteAmount
            Else
                lblAmount.Text = MoneyFormat(0 - _Transaction.ClrAmount)
                _GrandTotal -= _Transaction.ClrAmount
            End If

        End If

        ' Only the first matching entity is used.
        If lstActiveRounds.Count > 0 Then
            Dim f As FinancialEntity
            f = lstActiveRounds.Item(0)
            lblID.Text = f.ResidentIDString
            lblName.Text = f.Name
        Else
            lblID.Text = ""
            lblName.Text = ""
        End If

        If Detail.Visible = True Then

            If _Shade = True Then
                Detail.BackColor = Color.Gainsboro
            Else
                Detail.BackColor = Color.White
            End If
            ' Shading toggles only for rows that reach this point, so rows that exit early don't
            ' shift the stripes.
            _Shade = Not _Shade 'Alternate the shading of the nExt line

        End If

    End Sub

    Private Sub PartnerACH_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        ' This assumes the enumerator was assigned before the report runs. Setting EOF ends the
        ' detail rows.
        If _TransactionsEnumerator.MoveNext() Then
            _Transaction = _TransactionsEnumerator.Current()
            eArgs.EOF = False
        Else
            eArgs.EOF = True
        End If
    End Sub

    Private Sub PartnerACH_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        ' Resetting to zero lets PageHeader recognise the first page.
        _iPageNumber = 0
        FormatHeader(ReportHeader)
        FormatPageFooter(PageFooter)
        FormatPageHeader(PageHeader)

    End Sub

    Private Sub ReportFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportFooter.Format

        lblTotalFTR.Text = MoneyFormat(_GrandTotal)

    End Sub

    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter.Format
        ' The page header is formatted before this footer, so it still sees 0 on the first page.
        _iPageNumber += 1

        Call ReportFooterSettings(lblSiteName)

        lblPage.Text = "Page " & _iPageNumber & " of "
        lblPrintDate.Text = "Printed " & Now & vbNewLine & "Printed By " & Globals.GlobalSettings.CurrentUser.UserName

    End Sub


    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format

        lblTitlePerPage.Text = Me.Title

        ' The first page always shows its header, and later pages follow the user option.
        If _iPageNumber = 0 Then
            PageHeader.Visible = True
        Else
            PageHeader.Visible = Globals.GlobalSettings.UserOptions.ShowReportHeaderFooter()
        End If

        If _iPageNumber > 0 Then lblTitlePerPage.Visible = True
    End Sub

    Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader.Format

        lblTitle.Text = Me.Title

        If Me.SubTitle.Length > 0 Then    'if we have a subtitle turn it on
            lblSubTitle.Text = Me.SubTitle
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False
        End If

    End Sub
End Class
