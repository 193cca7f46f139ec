' Prints a transaction listing as an ActiveReports section report, one detail row per transaction,
' with a totals footer. The caller assigns Transactions, which creates the enumerator that
' FetchData walks one item per call. Each fetched item is held in _Transaction until Detail_Format
' fills the row, resolves account names from the entity list loaded at ReportStart, and adds the
' row to the running totals. ReportFooter_Format then prints those totals. The page counter links
' the footer and header events: the footer increments it and the header reads it.
Imports libLockdown

Public Class rptUserBilling
    Private _Transactions As TransactionList = New TransactionList
    Private _Transaction As Transaction
    ''' <summary>
    ''' The enumerator is created only in the Transactions setter, so Transactions must be assigned
    ''' before the report runs. FetchData consumes it as rows are fetched.
    ''' </summary>
    Private _TransactionEnumerator As TransactionList.TransactionsEnumerator
    Private _Entity As FinancialEntity
    ''' <summary>
    ''' These running sums are written only by Detail_Format and read by ReportFooter_Format.
    ''' </summary>
    Private _TotalBilled As Long
    Private _TotalCollected As Long
    Private _TotalItems As Long
    Private _IsCreditReport As Boolean
    Private _IsResidentOnly As Boolean

    Private _Users As UserList = New UserList()

    Private _AllEntities As FinancialEntityList = New FinancialEntityList
    ''' <summary>
    ''' Starts at 0 and is reset at ReportStart. PageHeader_Format checks for 0 to detect the first
    ''' page.
    ''' </summary>
    Private _iPageNumber As Long = 0
    Private _sTitle As String = ""
    Private _sSubTitle As String = ""

    Public Property IsCreditReport As Boolean
        Get
            Return _IsCreditReport
        End Get
        Set(value As Boolean)
            _IsCreditReport = value
        End Set
    End Property

    Public Property IsResidentOnlyReport As Boolean
        Get
            Return _IsResidentOnly
        End Get
        Set(value As Boolean)
            _IsResidentOnly = value
        End Set
    End Property

    Public Property Entity As FinancialEntity
        Get
            Return _Entity
        End Get
        Set(value As FinancialEntity)
            _Entity = value
        End Set
    End Property

    Public Property Transactions() As TransactionList
        Get
            Return _Transactions
        End Get
        Set(ByVal value As TransactionList)
            _Transactions = value
            ' Replacing the list also replaces the enumerator, so fetching starts from the first
            ' item of the new list.
            _TransactionEnumerator = _Transactions.GetEnumerator

            _Users.DBFind(UserList.DBFindEnum.ByUserID, 0)

        End Set
    End Property

    Public Property Title() As String
        Get
            Return _sTitle
        End Get
        Set(ByVal sValue As String)
            _sTitle = sValue
            ' Copies the title into the document name as well as the header labels.
            Me.Document.Name = sValue
        End Set
    End Property

    Public Property SubTitle() As String
        Get
            Return _sSubTitle
        End Get
        Set(ByVal sValue As String)
            _sSubTitle = sValue
        End Set
    End Property

    Private Sub PageFooter_Format(sender As Object, e As EventArgs) Handles PageFooter.Format
        ' The footer is formatted after the page's header and details, so after incrementing, the
        ' counter holds this page's number: 1 on the first page.
        _iPageNumber += 1

        ReportFooterSettings(Me.lblSiteName)

        Me.lblPage.Text = "Page " & _iPageNumber & " of "
        Me.lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString

    End Sub

    Private Sub rptTransactions_ReportStart(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.ReportStart
        _iPageNumber = 0

        FormatHeader(Me.ReportHeader)
        FormatPageFooter(Me.PageFooter)
        FormatPageHeader(Me.PageHeader)

        ' Loads all entities once, so Detail_Format can resolve each row's account IDs with Find.
        _AllEntities.DBFind(True, FinancialEntityList.DBFindEnum.All, 0)
    End Sub

    Private Sub PageHeader_Format(sender As Object, e As EventArgs) Handles PageHeader.Format
        Me.lblTitlePerPage.Text = _sTitle
        ' On the first page the counter is still 0, so the header is always shown there. Later
        ' pages follow the user option.
        If _iPageNumber = 0 Then
            Me.PageHeader.Visible = True
        Else
            Me.PageHeader.Visible = GlobalSettings.UserOptions.ShowReportHeaderFooter
        End If

        If _iPageNumber > 0 Then
            Me.lblTitlePerPage.Visible = True
        End If
    End Sub

    Private Sub ReportHeader_Format(sender As Object, e As EventArgs) Handles ReportHeader.Format
        Me.lblTitle.Text = _sTitle

        ' An empty subtitle hides its label instead of showing an empty one.
        If (_sSubTitle.Length > 0) Then
            Me.lblSubTitle.Text = _sSubTitle
            Me.lblSubTitle.Visible = True
        Else
            Me.lblSubTitle.Visible = False
        End If
    End Sub

    Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format
        Dim EntityFind As FinancialEntity

        ' After FetchData reports the end of the list, _Transaction is Nothing, and this guard
        ' leaves the fields untouched.
        If (_Transaction IsNot Nothing) Then
            Me.lblReceipt.Text = _Transaction.TransactionID
            Me.lblBillAmount.Text = MoneyFormat(_Transaction.WriteAmount)
            Me.lblBillClrAmount.Text = MoneyFormat(_Transaction.ClrAmount)

            ' An ID of 0 or less, or one not found in _AllEntities, gives a blank account name
            ' instead of an error.
            If (_Transaction.PrimaryEntityID > 0) Then
                EntityFind = _AllEntities.Find(_Transaction.PrimaryEntityID)

                If EntityFind Is Nothing Then
                    Me.txtPrimaryAccount.Text = ""
                Else
                    Me.txtPrimaryAccount.Text = EntityFind.DisplayName
                End If
            Else
                Me.txtPrimaryAccount.Text = ""
            End If

            If (_Transaction.SecEntityID > 0) Then
                EntityFind = _AllEntities.Find(_Transaction.SecEntityID)

                If EntityFind Is Nothing Then
                    Me.txtSecondaryAccount.Text = ""
                Else
                    Me.txtSecondaryAccount.Text = EntityFind.DisplayName
                End If
            Else
                Me.txtSecondaryAccount.Text = ""
            End If

            Me.txtComment.Text = _Transaction.CommentOrig
            Me.lblDate.Text = _Transaction.DatePosted.ToShortDateString

            ' Only visible rows count. For example, two visible rows with write amounts 500 and
            ' 250 give _TotalBilled 750 and _TotalItems 2.
            If (Me.Detail.Visible) Then
                _TotalBilled += _Transaction.WriteAmount
                _TotalCollected += _Transaction.ClrAmount
                _TotalItems += 1
            End If

        End If
    End Sub

    Private Sub rptTransactions_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles MyBase.FetchData

        ' Each call advances by one transaction. Setting EOF to True ends the detail loop, and
        ' _Transaction is cleared so Detail_Format skips any further row.
        If _TransactionEnumerator.MoveNext Then
            eArgs.EOF = False
            _Transaction = _TransactionEnumerator.Current
        Else
            eArgs.EOF = True
            _Transaction = Nothing
        End If

    End Sub

    Private Sub ReportFooter_Format(sender As Object, e As EventArgs) Handles ReportFooter.Format
        ' The totals cover every visible detail row formatted before this footer.
        Me.lblTotalBilled.Text = MoneyFormat(_TotalBilled)
        Me.lblTotalCollect.Text = MoneyFormat(_TotalCollected)
        Me.lblItems.Text = _TotalItems & " item(s)"
    End Sub


End Class
