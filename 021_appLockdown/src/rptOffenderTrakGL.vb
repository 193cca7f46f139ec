Public Class rptOffenderTrakGL
    ''' <summary>
    ''' Source of the rows; every PRITANIX transaction is printed twice, once for its credit account
    ''' and once for its debit account.
    ''' </summary>
    Private _PRITANIXTransactions As New libLockdown.PRITANIXTransactionList
    Private _PRITANIXTransaction As libLockdown.PRITANIXTransaction
    ''' <summary>
    ''' Walked by the FetchData handler; it stays Nothing until PRITANIXTransactions is assigned, so
    ''' that property must be set before the report runs.
    ''' </summary>
    Private _PRITANIXTransactionEnumerator As libLockdown.PRITANIXTransactionList.PRITANIXTransactionEnumerator
    ''' <summary>
    ''' Tells which side of the current transaction the next Detail row prints; it is True for the
    ''' credit row and False for the debit row that follows it.
    ''' </summary>
    Private _Credit As Boolean = False
    Private _Filter As String = ""
    ''' <summary>
    ''' Running sums of the rows actually shown; filtered rows leave early and add nothing. _CRTTL
    ''' only ever goes down, so credits build up as a negative total.
    ''' </summary>
    Private _DBTTL As Long = 0
    Private _CRTTL As Long = 0

    Property PRITANIXTransactions() As libLockdown.PRITANIXTransactionList
        Get
            Return _PRITANIXTransactions
        End Get
        Set(ByVal value As libLockdown.PRITANIXTransactionList)
            _PRITANIXTransactions = value
            ' The enumerator is rebuilt here, so assigning a new list also restarts the walk from
            ' its first item.
            _PRITANIXTransactionEnumerator = _PRITANIXTransactions.GetLockedEnumerator
        End Set
    End Property

    Property Filter() As String
        Get
            Return _Filter
        End Get
        Set(ByVal value As String)
            _Filter = value
        End Set
    End Property
    Property BegCreditAmount As Integer
    Property BegDebitAmount As Integer

    Private _iPageNumber As Long = 0
    Private _sTitle As String = ""
    Private _sSubTitle As String = ""

    Property Title() As String
        Get
            Return _sTitle
        End Get
        Set(ByVal value As String)
            _sTitle = value
            ' Also names the generated document, so the title set here follows the output.
            Document.Name = value
        End Set
    End Property

    Property SubTitle() As String
        Get
            Return _sSubTitle
        End Get
        Set(ByVal value As String)
            _sSubTitle = value
        End Set
    End Property

    Private Sub PageFooter_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PageFooter.Format
        ' The counter goes up as each page footer formats, so it is still 0 while the first page
        ' header formats.
        _iPageNumber += 1

        ReportFooterSettings(lblSiteName)

        lblPage.Text = "Page " & _iPageNumber & " of "
        lblPrintDate.Text = "Printed " & Date.Now
    End Sub

    Private Sub CommTotals_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        ' Resetting the counter makes a second run start numbering again at page 1.
        _iPageNumber = 0

        FormatHeader(ReportHeader)
        FormatPageFooter(PageFooter)
        FormatPageHeader(PageHeader)
    End Sub

    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format
        lblTitlePerPage.Text = _sTitle
        ' The first page header always prints; later ones follow the user's header/footer option.
        If _iPageNumber = 0 Then
            PageHeader.Visible = True
        Else
            PageHeader.Visible = libLockdown.Globals.GlobalSettings.UserOptions.ShowReportHeaderFooter
        End If
        If _iPageNumber > 0 Then
            lblTitlePerPage.Visible = True
        End If
    End Sub

    Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader.Format
        lblTitle.Text = _sTitle

        If _sSubTitle.Length > 0 Then
            lblSubTitle.Text = _sSubTitle
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False
        End If
    End Sub

    Private Sub ReportFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportFooter.Format
        ' The starting credit is negated and the negative running credit is added. Example:
        ' BegCreditAmount 1000 and credits of 500 give -1000 + -500 = -1500.
        lblEndCR.Text = MoneyFormat((-BegCreditAmount + _CRTTL))
        lblEndDB.Text = MoneyFormat((BegDebitAmount + _DBTTL))
    End Sub

    Private Sub OTGL_Detail(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        ' When no transaction has been fetched yet, the Detail section is hidden.
        If _PRITANIXTransaction IsNot Nothing Then
            Detail.Visible = True
            Dim oFinancialEntityList As New libLockdown.FinancialEntityList
            Dim oFinancialEntity As libLockdown.FinancialEntity
            Dim oTransactionList As New libLockdown.TransactionList
            Dim oTransaction As libLockdown.Transaction
            Dim bTrue As Boolean = True
            ' Looks up the full transaction record for its write amount and display type; Item(0)
            ' expects the lookup to return at least one match.
            oTransactionList.DBFind(bTrue, libLockdown.TransactionList.DBFindEnum.TransactionByID, _PRITANIXTransaction.TransactionID)
            oTransaction = oTransactionList.Item(0)
            oFinancialEntityList.DBFind(bTrue, libLockdown.FinancialEntityList.DBFindEnum.EntityID, _PRITANIXTransaction.PrimaryEntityID)
            If oFinancialEntityList.Count > 0 Then
                oFinancialEntity = oFinancialEntityList.Item(0)
                If oFinancialEntity.EntityGroup = libLockdown.FinancialEntity.EntityGroupEnum.Resident Then
                    lblInmateID.Text = oFinancialEntity.ResidentIDString
                Else
                    lblInmateID.Text = ""
                End If
                lblInmateName.Text = oFinancialEntity.Name
            Else
                lblInmateID.Text = ""
                ' With no matching entity, the transaction's display type is shown in the name
                ' column.
                lblInmateName.Text = oTransaction.DisplayType
            End If
            lblTransactionNo.Text = _PRITANIXTransaction.TransactionID
            lblDate.Text = _PRITANIXTransaction.DatePosted.ToShortDateString

            Dim aResult() As String
            If _Credit = True Then
                ' The row is hidden when removing Filter leaves the length equal to the trimmed
                ' account's length, which for an account without surrounding spaces means Filter
                ' does not occur in it. Example: Filter "10" and "10-200-3000" give 9 against 11,
                ' so the row is shown.
                If Filter.Length > 0 AndAlso _PRITANIXTransaction.CreditAccount.Replace(Filter, "").Length = _PRITANIXTransaction.CreditAccount.Trim.Length Then
                    Detail.Visible = False
                    Exit Sub
                End If
                ' The account must have at least three dash-separated numeric parts in the order
                ' fund-department-account, or CInt/CLng throws.
                aResult = _PRITANIXTransaction.CreditAccount.Split("-")

                Dim iFund, iDept As Integer
                Dim lAcct As Long

                iFund = CInt(aResult(0))
                iDept = CInt(aResult(1))
                lAcct = CLng(aResult(2))

                ' Converting through numbers drops leading zeros, so "010-200-0003000" prints as
                ' 10, 200 and 3000.
                lblFund.Text = CStr(iFund)
                lblAcctNo.Text = CStr(lAcct)
                lblDept.Text = CStr(iDept)

                ' Credits print negated and are subtracted from _CRTTL, which keeps them in step
                ' with the negative credit totals.
                lblCR.Text = MoneyFormat(-1 * oTransaction.WriteAmount)
                lblDB.Text = ""
                _CRTTL -= oTransaction.WriteAmount
            Else
                If Filter.Length > 0 AndAlso _PRITANIXTransaction.DebitAccount.Replace(Filter, "").Length = _PRITANIXTransaction.DebitAccount.Trim.Length Then
                    Detail.Visible = False
                    Exit Sub
                End If
                aResult = _PRITANIXTransaction.DebitAccount.Split("-")

                Dim iFund, iDept As Integer
                Dim lAcct As Long
                iFund = CInt(aResult(0))
                iDept = CInt(aResult(1))
                lAcct = CLng(aResult(2))

                lblFund.Text = CStr(iFund)
                lblAcctNo.Text = CStr(lAcct)
                lblDept.Text = CStr(iDept)

                lblDB.Text = MoneyFormatShort(oTransaction.WriteAmount)
                lblCR.Text = ""
                ' A WriteAmount of 500 makes _DBTTL +500 here and _CRTTL -500 on the credit row,
                ' so the pair nets to 0.
                _DBTTL += oTransaction.WriteAmount
            End If
        Else
            Detail.Visible = False
        End If
    End Sub
    Private Sub OTGL_FetchData(ByVal sender As Object, ByVal e As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        ' The second fetch for the same transaction clears the flag without moving, so its debit
        ' row follows its credit row.
        If _Credit = True Then
            _Credit = False
            e.EOF = False
        Else
            ' When MoveNext fails, nothing here sets EOF to False.
            If _PRITANIXTransactionEnumerator.MoveNext = True Then
                _PRITANIXTransaction = _PRITANIXTransactionEnumerator.Current
                _Credit = True
                e.EOF = False
            End If
        End If
    End Sub

    Private Sub GroupHeader1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupHeader1.Format
        lblBegDebit.Text = MoneyFormat(BegDebitAmount)
        ' The starting credit is shown negated, in the same sign as the credit rows.
        lblBegCredit.Text = MoneyFormat(-BegCreditAmount)
    End Sub

    Private Sub GroupFooter1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupFooter1.Format
        lblTotalCR.Text = MoneyFormat(_CRTTL)
        lblTotalDB.Text = MoneyFormat(_DBTTL)
        ' Because _CRTTL is already negative, adding the two totals gives debits minus credits.
        lblNetTotal.Text = MoneyFormat(_DBTTL + _CRTTL)
    End Sub
End Class
