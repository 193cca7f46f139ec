' Builds a landscape ActiveReports section report of transactions, listed fund by fund, with a
' subtotal per group and a grand total. The report supplies its own rows through FetchData instead
' of a bound data source. ReportStart loads the site funds, sorted by name, and all users. Each
' FetchData call then advances through the current fund's transactions and moves on to the next
' fund that has any, writing the fund name into the unbound "Fund" field that the group header
' shows. Detail_Format renders the current transaction and adds its amount to both running totals,
' which the footers print. StartDate, EndDate and BankAccounts should be set before the run
' because every transaction query is filtered by them.
Imports libLockdown

Public Class rptAccountDetail
    ''' <summary>
    ''' Reloaded by DBFind each time FetchData moves to another fund, and the transaction enumerator
    ''' walks over it.
    ''' </summary>
    Public _Transactions As New TransactionList
    Private _Transaction As Transaction
    Private _TransactionEnumerator As TransactionList.TransactionsEnumerator
    Private _tempTransactions As New TransactionList
    ''' <summary>
    ''' Totals are kept in hundredths, since each displayed amount is multiplied by 100 before it is
    ''' added, and MoneyFormat receives the value in that form.
    ''' </summary>
    Private _TotalAmount As Long
    Private _GroupAmount As Long
    Private _SecEntityLast As Integer
    Private _Funds As New FinancialEntityList
    Private _FundEnumerator As FinancialEntityList.EntityEnumerator
    Private _Fund As FinancialEntity
    Private _Users As New UserList
    Private _AllEntities As New FinancialEntityList
    ''' <summary>
    ''' Set once the fund enumerator has no more funds, which ends the search loop in FetchData and
    ''' keeps EOF true.
    ''' </summary>
    Private _LastFundProcessed As Boolean
    Private _StartDate As Date
    Private _EndDate As Date
    Private _BankAccounts As New BankAccountList
    ''' <summary>
    ''' Reset in every page header, so row shading through GetReportRowColor restarts on each page.
    ''' </summary>
    Private _Shade As Boolean = False
    ''' <summary>
    ''' Incremented in the page footer, so it is still 0 while the first page header formats.
    ''' </summary>
    Private _iPageNumber As Long = 0
    Private _sTitle As String = ""
    Private _sSubTitle As String = ""

    Public Property StartDate() As Date
        Get
            Return _StartDate
        End Get
        Set(value As Date)
            _StartDate = value
        End Set
    End Property
    Public Property EndDate() As Date
        Get
            Return _EndDate
        End Get
        Set(value As Date)
            _EndDate = value
        End Set
    End Property
    Public Property BankAccounts() As BankAccountList
        Get
            Return _BankAccounts
        End Get
        Set(value As BankAccountList)
            _BankAccounts = value
        End Set
    End Property

    Public Property Title() As String
        Get
            Return _sTitle
        End Get
        Set(value As String)
            _sTitle = value
            ' Setting the title also renames the generated document.
            Me.Document.Name = value
        End Set
    End Property
    Public Property SubTitle() As String
        Get
            Return _sSubTitle
        End Get
        Set(value As String)
            _sSubTitle = value
        End Set
    End Property

    Private Sub PageFooter_Format(sender As Object, e As EventArgs) Handles PageFooter.Format
        ' The counter is incremented before use, so the first page shows "Page 1 of ".
        _iPageNumber += 1
        ReportFooterSettings(Me.lblSiteName)
        lblPage.Text = "Page " & _iPageNumber & " of "
        Me.lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString
    End Sub

    Private Sub rptTransactions_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        _iPageNumber = 0
        FormatHeader(ReportHeader)
        FormatPageFooter(PageFooter)
        FormatPageHeader(PageHeader)
        Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Landscape
        Me.PageSettings.Margins = New GrapeCity.ActiveReports.Document.Section.Margins(0.5, 0.5, 0.5, 0.5)
        ' Only entities in the SiteFund group are reports' funds, and the Name ASC filter makes
        ' them come out alphabetically. The enumerator is taken after the filter is applied.
        _Funds.DBFind(True, FinancialEntityList.DBFindEnum.EntityGroup, FinancialEntity.EntityGroupEnum.SiteFund, True)
        Me._Funds.ActivateFilter("", "Name ASC", DataViewRowState.CurrentRows)
        _FundEnumerator = _Funds.GetEnumerator()
        _Users.DBFind(UserList.DBFindEnum.AllUsers, 0)
    End Sub

    Private Sub PageHeader_Format(sender As Object, e As EventArgs) Handles PageHeader.Format
        _Shade = False
        Me.lblTitlePerPage.Text = _sTitle
        ' The first page header is always shown, and later ones follow the user option.
        If _iPageNumber = 0 Then
            PageHeader.Visible = True
        Else
            PageHeader.Visible = Globals.GlobalSettings.UserOptions.ShowReportHeaderFooter("")
        End If
        If _iPageNumber > 0 Then
            lblTitlePerPage.Visible = True
        End If
    End Sub

    Private Sub ReportHeader_Format(sender As Object, e As EventArgs) Handles ReportHeader.Format
        Me.lblTitle.Text = _sTitle
        If _sSubTitle.Length > 0 Then
            lblSubTitle.Text = _sSubTitle
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False
        End If
        ' Loads every entity once so that Detail_Format can resolve primary and secondary account
        ' names without a query per row.
        _AllEntities.DBFind(True, FinancialEntityList.DBFindEnum.All, 0)
    End Sub

    Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format
        ' Nothing until FetchData has supplied a transaction.
        If Not _Transaction Is Nothing Then
            lblReceipt.Text = _Transaction.TransactionID
            lblAmount.ForeColor = Color.Black
            lblType.Text = _Transaction.DisplayType
            lblAmount.Text = _Transaction.DisplayAdjustAmount(_Fund)
            Dim oEntity As FinancialEntity
            ' An ID of 0 or less means there is no account, and an ID that is not found in
            ' _AllEntities also leaves the label blank.
            If _Transaction.PrimaryEntityID > 0 Then
                oEntity = _AllEntities.Find(_Transaction.PrimaryEntityID)
                If oEntity Is Nothing Then
                    lblPrimaryAcct.Text = ""
                Else
                    lblPrimaryAcct.Text = oEntity.DisplayName
                End If
            Else
                lblPrimaryAcct.Text = ""
            End If
            'secondary account
            If _Transaction.SecEntityID > 0 Then
                oEntity = _AllEntities.Find(_Transaction.SecEntityID)
                If oEntity Is Nothing Then
                    lblSecAccount.Text = ""
                Else
                    lblSecAccount.Text = oEntity.DisplayName
                End If
            Else
                lblSecAccount.Text = ""
            End If

            'Transaction type specific formatting
            Select Case _Transaction.Type
                Case Transaction.TransactionType.apCredit
                    lblAmount.ForeColor = Color.Red
                ' Blanking the amount for these types also keeps them out of the totals, because
                ' the IsNumeric check further down then fails.
                Case Transaction.TransactionType.arVendorDisbursement, _
                     Transaction.TransactionType.arRefundManual, _
                     Transaction.TransactionType.arRefund, _
                    Transaction.TransactionType.LedgerAdjustment, Transaction.TransactionType.LedgerAdjustmentPositive, _
                    Transaction.TransactionType.LedgerAdjustment2, Transaction.TransactionType.LedgerAdjustment2Positive, _
                     Transaction.TransactionType.LedgerAdjustment4, Transaction.TransactionType.LedgerAdjustment4Positive, _
                    Transaction.TransactionType.arFundIncrease, Transaction.TransactionType.arFundDecrease
                    lblAmount.Text = ""
                Case Transaction.TransactionType.arTransfer
                    lblAmount.Text = ""
                Case Transaction.TransactionType.ProcessSingleCashItem
                    lblAmount.Text = ""
                Case Transaction.TransactionType.LedgerFinalDisbursement
                    lblAmount.Text = ""
                Case Else

            End Select
            txtComment.Text = _Transaction.DisplayComment(_Transaction.PrimaryEntityID)
            lblDate.Text = _Transaction.DatePosted.ToShortDateString()
            Dim oUser As User = _Users.Find(_Transaction.UserID)
            If oUser Is Nothing Then
                lblUser.Text = "Unknown"
            Else
                lblUser.Text = oUser.UserName
            End If
            ' Only a numeric label counts toward the totals. For example, "12.50" adds 1250 to
            ' both the group total and the grand total. Credits shown in red are still added.
            If IsNumeric(lblAmount.Text) Then
                _GroupAmount += lblAmount.Text * 100
                _TotalAmount += lblAmount.Text * 100
            End If
            Detail.BackColor = GetReportRowColor(Me.Detail, _Shade)
        End If
    End Sub

    Private Sub rptTransactions_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData

        ' The transaction enumerator is Nothing only on the first fetch, because it is never
        ' cleared. The first fund is queried without checking its count, so an empty first fund
        ' falls through to the search loop below.
        If _TransactionEnumerator Is Nothing Then
            If _FundEnumerator.MoveNext Then
                _Fund = _FundEnumerator.Current
            Else
                eArgs.EOF = True
                _LastFundProcessed = True
            End If
            If Not _LastFundProcessed Then
                _Transactions.DBFind(True, TransactionList.DBFindEnum.ByEntityID_ALL, _Fund.EntityID, 0, _StartDate, _EndDate, -1, -1, Me._BankAccounts)
                _TransactionEnumerator = _Transactions.GetEnumerator()
            End If
        End If
        ' This is reached when there are no funds at all, in which case EOF has already been set.
        If _TransactionEnumerator Is Nothing Then
            Return
        End If

        If _TransactionEnumerator.MoveNext() Then
            Me.Fields("Fund").Value = _Fund.Name
            _Transaction = _TransactionEnumerator.Current
            eArgs.EOF = False
        Else
            Dim bFound As Boolean = False
            ' Funds with no transactions are skipped. Because Count is greater than 0, the
            ' MoveNext inside the loop always yields a row. EOF becomes true only when the funds
            ' run out.
            While Not bFound And Not _LastFundProcessed
                If _FundEnumerator.MoveNext Then
                    _Fund = _FundEnumerator.Current
                    _Transactions.DBFind(True, TransactionList.DBFindEnum.ByEntityID_ALL, _Fund.EntityID, 0, _StartDate, _EndDate, -1, -1, Me._BankAccounts)
                    If _Transactions.Count > 0 Then
                        _TransactionEnumerator = _Transactions.GetEnumerator()
                        _TransactionEnumerator.MoveNext()
                        _Transaction = _TransactionEnumerator.Current
                        bFound = True
                        Me.Fields("Fund").Value = _Fund.Name
                    End If
                    eArgs.EOF = False
                Else
                    eArgs.EOF = True
                    _LastFundProcessed = True
                End If
            End While
        End If
    End Sub

    Private Sub ReportFooter_Format(sender As Object, e As EventArgs) Handles ReportFooter.Format
        ' The grand total is never reset, so it covers every fund in the run.
        lblTotalAmount.Text = MoneyFormat(_TotalAmount)
    End Sub

    Private Sub GroupFooter1_Format(sender As Object, e As EventArgs) Handles GroupFooter1.Format
        lblGroupAmount.Text = MoneyFormat(_GroupAmount)
        ' Cleared here so that the next group starts from zero. This depends on the group footer
        ' formatting after that group's last detail row.
        _GroupAmount = 0
    End Sub

    Private Sub rptAccountDetail_DataInitialize(sender As Object, e As EventArgs) Handles Me.DataInitialize
        ' The unbound field has to exist before FetchData assigns to it.
        Me.Fields.Add("Fund")
    End Sub

    Private Sub GroupHeader1_Format(sender As Object, e As EventArgs) Handles GroupHeader1.Format
        ' Shows whatever fund name FetchData last stored in the field.
        lblSecEntity.Text = Me.Fields("Fund").Value
    End Sub

End Class
