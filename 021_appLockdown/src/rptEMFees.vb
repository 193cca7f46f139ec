' Produces a section report with one row per resident showing the summed difference between
' written and cleared transaction amounts, followed by a resident count and a grand total in the
' report footer. The caller assigns Users, Transactions and Residents before running the report,
' because the Residents setter creates the enumerator that FetchData walks. For each resident,
' FetchData filters the transactions and accumulates the amount. Detail_Format then prints that
' amount, adds it to the total and resets it, and ReportFooter_Format shows the totals.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.SectionReportModel
Imports libLockdown
Imports libLockdown.Globals

Partial Public Class rptEMFees
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private _Users As UserList = New UserList
    Public Property Users() As UserList
        Get
            Return _Users
        End Get
        Set(ByVal value As UserList)
            _Users = value
        End Set
    End Property

    Private _Residents As FinancialEntityList = New FinancialEntityList
    Public Property Residents() As FinancialEntityList
        Get
            Return _Residents
        End Get
        Set(ByVal value As FinancialEntityList)
            _Residents = value
            ' The enumerator is created only here, so assigning Residents is what readies the
            ' report to fetch rows, and reassigning it starts again from the first resident.
            _ResidentEnumerator = CType(_Residents.GetEnumerator(), libLockdown.FinancialEntityList.EntityEnumerator)
        End Set
    End Property

    Private _Resident As FinancialEntity
    Private _ResidentEnumerator As FinancialEntityList.EntityEnumerator

    Private _Transactions As TransactionList = New TransactionList
    Public Property Transactions() As TransactionList
        Get
            Return _Transactions
        End Get
        Set(ByVal value As TransactionList)
            _Transactions = value
        End Set
    End Property

    Private _Transaction As Transaction
    Private _TransactionEnumerator As TransactionList.TransactionsEnumerator

    ''' <summary>
    ''' Running figures shared by FetchData, Detail_Format and the report footer; amounts are whole
    ''' numbers because each transaction difference passes through CInt.
    ''' </summary>
    Private _ResidentCount As Integer = 0
    Private _ResidentAmount As Integer = 0
    Private _TotalAmount As Integer = 0

    Private _iPageNumber As Long = 0
    Private _sTitle As String = ""
    Public Property Title() As String
        Get
            Return _sTitle
        End Get
        Set(ByVal value As String)
            _sTitle = value
            Me.Document.Name = value
        End Set
    End Property

    Private _sSubTitle As String = ""
    Public Property SubTitle() As String
        Get
            Return _sSubTitle
        End Get
        Set(ByVal value As String)
            _sSubTitle = value
        End Set
    End Property

    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As EventArgs) Handles PageFooter.Format
        ' Incremented per page footer, so while a page's header is formatted this still holds the
        ' previous page's count, which is 0 on the first page.
        _iPageNumber += 1
        ReportFooterSettings(lblSiteName)
        lblPage.Text = "Page " & _iPageNumber & " of "
        lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString
    End Sub

    Private Sub rptTransactions_ReportStart(ByVal sender As Object, ByVal e As EventArgs) Handles Me.ReportStart
        _iPageNumber = 0 'reset page count

        FormatHeader(ReportHeader)
        FormatPageFooter(PageFooter)
        FormatPageHeader(PageHeader)
    End Sub

    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As EventArgs) Handles PageHeader.Format
        lblTitlePerPage.Text = _sTitle

        ' The first page always shows its header; later pages follow the user's header/footer
        ' option.
        If _iPageNumber = 0 Then
            PageHeader.Visible = True
        Else
            PageHeader.Visible = GlobalSettings.UserOptions.ShowReportHeaderFooter()
        End If

        If _iPageNumber > 0 Then
            lblTitlePerPage.Visible = True
        End If
    End Sub

    Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As EventArgs) Handles ReportHeader.Format
        lblTitle.Text = _sTitle

        If _sSubTitle.Length > 0 Then
            lblSubTitle.Text = _sSubTitle
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False
        End If
    End Sub

    Private Sub Detail_Format(ByVal sender As Object, ByVal e As EventArgs) Handles Detail.Format
        Detail.Visible = False
        ' FetchData sets _Resident to Nothing at end of data, which keeps this row hidden and
        ' leaves the totals unchanged.
        If _Resident IsNot Nothing Then
            Detail.Visible = True
            txtID.Text = _Resident.ResidentIDString
            txtName.Text = _Resident.Name
            txtJurisdiction.Text = _Resident.Jurisdiction
            txtDistrict.Text = _Resident.District
            txtType.Text = _Resident.EMType

            ' An assigned ID of 0 means no user was assigned; any other ID not found in Users is
            ' shown as unknown.
            Dim oUser As User = _Users.Find(_Resident.AssignedUserID)
            If oUser IsNot Nothing Then
                txtUserName.Text = oUser.UserName
            ElseIf _Resident.AssignedUserID = 0 Then
                txtUserName.Text = "NOT ASSIGNED"
            Else
                txtUserName.Text = "UNKNOWN"
            End If

            txtAmount.Text = MoneyFormat(_ResidentAmount)

            _TotalAmount += _ResidentAmount

            ' Needed because FetchData adds onto _ResidentAmount with +=; without this reset, each
            ' row would also include every earlier resident's amount.
            _ResidentAmount = 0

            _ResidentCount += 1
        End If
    End Sub

    Private Sub rptEMFees_FetchData(sender As Object, eArgs As FetchEventArgs) Handles Me.FetchData
        If _ResidentEnumerator.MoveNext Then
            eArgs.EOF = False
            _Resident = _ResidentEnumerator.Current
            ' Restricts the transaction list to those whose PrimaryEntityID matches the current
            ' resident before it is enumerated.
            _Transactions.ActivateFilter("PrimaryEntityID = " & _Resident.EntityID)
            _TransactionEnumerator = CType(_Transactions.GetEnumerator, TransactionList.TransactionsEnumerator)
            Do While _TransactionEnumerator.MoveNext
                _Transaction = _TransactionEnumerator.Current
                ' Each transaction adds its written amount minus its cleared amount; for example,
                ' written 50 and cleared 20 adds 30.
                _ResidentAmount += CInt(_Transaction.WriteAmount - _Transaction.ClrAmount)
            Loop
        Else
            eArgs.EOF = True
            _Resident = Nothing
        End If
    End Sub

    Private Sub ReportFooter_Format(ByVal sender As Object, ByVal e As EventArgs) Handles ReportFooter.Format
        ' The count includes only detail rows that were formatted with a resident.
        lblInmates.Text = _ResidentCount & " Total Residents"
        lblTotalAmount.Text = MoneyFormat(_TotalAmount)
    End Sub
End Class
