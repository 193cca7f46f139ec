' Prints one detail row per resident with each bill they owe, the net amount per bill and a
' resident total, then a grand total and resident count in the report footer. Setting Residents
' sorts the list and takes the enumerator that FetchData advances, resetting the per-resident
' total each time. Detail_Format filters Transactions to the current entity, groups entries by
' original transaction ID and adds to both running totals. Residents must be set before the run,
' or FetchData ends at once, and Transactions must be set before any resident row formats.
Imports libLockdown
Public Class rptCollectionsSummaryBills
    Inherits GrapeCity.ActiveReports.SectionReport

    Private _Residents As FinancialEntityList
    Private _Resident As FinancialEntity
    Private _ResidentTotal As Integer
    Private _Transactions As TransactionList
    Private _TransactionDetails As TransactionDetailList
    Private _ReportTotal As Integer
    Private _TotalResidents As Integer
    Private TransHashID As Integer
    Private TransCount As Integer
    Private BillComment As String
    Private BillAmount As Integer
    Private BillTransactionID As Integer

    Private _ResidentsEnumerator As FinancialEntityList.EntityEnumerator
    Private _Shade As Boolean = False
    Private _iPageNumber As Long = 0
    Private _sTitle As String = ""
    Private _sSubTitle As String = ""

    Public Property Residents As FinancialEntityList
        Get
            Return _Residents
        End Get
        Set(value As FinancialEntityList)
            _Residents = value
            ' The filter and sort are applied before the enumerator is taken, so FetchData visits
            ' entities in ascending SSN order.
            _Residents.ActivateFilter("", "SSN ASC")
            _ResidentsEnumerator = _Residents.GetLockedEnumerator()
        End Set
    End Property

    Public Property Transactions As TransactionList
        Get
            Return _Transactions
        End Get
        Set(value As TransactionList)
            _Transactions = value
        End Set
    End Property

    Public Property Title() As String
        Get
            Return _sTitle
        End Get
        Set(ByVal value As String)
            _sTitle = value
            ' Keeps the document's name in step with the title.
            Me.Document.Name = value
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

    Private Sub PageFooter_Format(sender As Object, e As EventArgs) Handles PageFooter.Format
        ' The page header formats before this footer on each page, so it sees 0 on the first page;
        ' this footer then shows "Page 1".
        _iPageNumber += 1
        ReportFooterSettings(Me.lblSiteName)

        lblPage.Text = "Page " & _iPageNumber & " of " 'to be filled in pagecount property
        lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString
    End Sub

    Private Sub rptTransactions_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        _iPageNumber = 0

        FormatHeader(ReportHeader)
        FormatPageFooter(PageFooter)
        FormatPageHeader(PageHeader)
    End Sub

    Private Sub PageHeader_Format(sender As Object, e As EventArgs) Handles PageHeader.Format
        ' Row shading restarts at the top of each page.
        _Shade = False
        lblTitlePerPage.Text = _sTitle

        ' The first page always shows its header; later pages follow the user option.
        If _iPageNumber = 0 Then
            Me.PageHeader.Visible = True
        Else
            Me.PageHeader.Visible = GlobalSettings.UserOptions.ShowReportHeaderFooter
        End If

        ' The per-page title is only ever turned on here, from the second page onward.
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
        Dim trans As Transaction
        Dim transHash As Hashtable
        Dim tmpObj As Object
        Dim daysPerMonth As Integer

        If _Resident Is Nothing = False Then
            If _Resident.EntityGroup = FinancialEntity.EntityGroupEnum.Resident Then
                ' Matches the resident on either side of a transaction; the sort keeps entries for
                ' one bill together.
                _Transactions.ActivateFilter("primaryentityid = " & _Resident.EntityID & " or secentityid = " & _Resident.EntityID, "origtransactionid ASC")
                transHash = New Hashtable
                TransHashID = 0
                TransCount = 0
                For Each trans In _Transactions
                    ' The first entry seen for a bill creates its three keys, and later entries
                    ' only add to its amount. For example, entries of -50 and +20 on bill 500
                    ' leave "B500" at -30.
                    If transHash.ContainsKey("B" & trans.OrigTransactionID) = False Then
                        ' One table holds three key kinds, each with its own prefix. "I" plus the
                        ' index maps to the bill ID, "B" plus the bill ID maps to its running
                        ' amount, and "C" plus the index maps to the comment. For example,
                        ' "I0" → 500, "B500" → -50 and "C0" → comment.
                        transHash.Add("I" & TransHashID, trans.OrigTransactionID)
                        transHash.Add("B" & trans.OrigTransactionID, trans.AdjustAmount(_Resident))
                        transHash.Add("C" & TransHashID, trans.CommentOrig)
                        TransHashID += 1
                    Else
                        tmpObj = "B" & trans.OrigTransactionID
                        ' Hashtable values are Object, so this addition is late-bound.
                        transHash(tmpObj) = transHash(tmpObj) + trans.AdjustAmount(_Resident)
                    End If
                Next

                txtBillTrans.Text = ""
                txtBillAmount.Text = ""
                txtBillComment.Text = ""
                daysPerMonth = 0

                ' Walks indices 0 to TransHashID-1, so bills print in first-seen order, and the
                ' three text boxes get matching lines.
                While TransCount < TransHashID
                    BillTransactionID = transHash("I" & TransCount)
                    ' The stored net is negated for display, so -30 prints as 30.
                    BillAmount = transHash("B" & transHash("I" & TransCount)) * -1
                    BillComment = transHash("C" & TransCount)
                    TransCount += 1
                    txtBillTrans.Text &= BillTransactionID & vbCrLf
                    txtBillComment.Text &= BillComment & vbCrLf
                    txtBillAmount.Text &= MoneyFormat(BillAmount) & vbCrLf

                End While


                ' A second pass over the same filtered entries adds the negated amounts to both
                ' the resident and report totals, giving the sum of the printed bill amounts.
                For Each trans In _Transactions
                    _ResidentTotal += trans.AdjustAmount(_Resident) * -1
                    _ReportTotal += trans.AdjustAmount(_Resident) * -1

                Next

            End If

            ' A row is hidden for non-resident entities or a zero net, and only shown rows add to
            ' the resident count.
            If _Resident.EntityGroup <> FinancialEntity.EntityGroupEnum.Resident OrElse _ResidentTotal = 0 Then
                Detail.Visible = False
            Else
                _TotalResidents += 1
                Detail.Visible = True
                txtAccountName.Text = _Resident.DisplayName
                lblResidentTotal.Text = MoneyFormat(_ResidentTotal)
            End If

            ' The colour comes from the shared helper using the shade flag that PageHeader_Format
            ' resets on each page.
            Detail.BackColor = GetReportRowColor(Me.Detail, _Shade)

        End If


    End Sub

    Private Sub rptTransactions_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        ' With no enumerator, or once it is used up, the data ends and _Resident is cleared, so
        ' Detail_Format does nothing.
        If _ResidentsEnumerator IsNot Nothing AndAlso _ResidentsEnumerator.MoveNext Then
            _Resident = _ResidentsEnumerator.Current
            ' The per-resident total is cleared before this resident's row formats.
            _ResidentTotal = 0
            eArgs.EOF = False
        Else
            _Resident = Nothing
            eArgs.EOF = True

        End If

    End Sub

    Private Sub ReportFooter_Format(sender As Object, e As EventArgs) Handles ReportFooter.Format
        ' Both values build up across every detail row.
        lblTotalCollect.Text = MoneyFormat(_ReportTotal)
        lblItems.Text = "Total Residents: " & _TotalResidents
    End Sub
End Class
