' Builds a one-row-per-resident listing with a balance, an EM amount and a supervision amount for
' each resident, and grand totals at the end. The report runs unbound. FetchData advances the
' resident enumerator, which only the Residents setter creates. It then filters the accounts and
' both transaction lists for that resident and fills the per-resident accumulators. Detail_Format
' prints those accumulators, adds them to the running totals and zeroes them for the next
' resident. ReportFooter_Format prints the totals, and the footer event counts the pages.
Imports System.ComponentModel
Imports GrapeCity.ActiveReports.Document
Imports GrapeCity.ActiveReports.Document.Section
Imports libLockdown

Public Class rptEMSResidentList
    Private _Users As UserList
    Private _Residents As FinancialEntityList
    Private _Resident As FinancialEntity
    ''' <summary>
    ''' Created only in the Residents setter, so the report walks whichever list was assigned last.
    ''' </summary>
    Private _ResidentEnumerator As FinancialEntityList.EntityEnumerator
    Private _EMTransactions As TransactionList
    Private _SupervisionTransactions As TransactionList
    Private _Transaction As Transaction
    Private _TransactionEnumerator As TransactionList.TransactionsEnumerator
    Private _Accounts As AccountList
    ''' <summary>
    ''' Counts printed detail rows; it drives both the footer count and the alternating row shading.
    ''' </summary>
    Private _ResidentCount As Integer
    ''' <summary>
    ''' Per-resident accumulators are filled in FetchData and reset to zero in Detail_Format after
    ''' they are printed.
    ''' </summary>
    Private _ResidentBalanceAmount As Int64
    Private _ResidentEMAmount As Integer
    Private _ResidentSupervisionAmount As Integer
    Private _TotalBalanceAmount As Int64
    Private _TotalEMAmount As Integer
    Private _TotalSupervisionAmount As Integer
    Private _iPageNumber As Int64
    Private _sTitle As String
    Private _sSubTitle As String
    Public Property Users() As UserList
        Get
            Return _Users
        End Get
        Set(ByVal Value As UserList)
            _Users = Value
        End Set
    End Property

    Public Property Residents As FinancialEntityList
        Get
            Return _Residents
        End Get
        Set(value As FinancialEntityList)
            _Residents = value
            ' Assigning Residents again restarts the walk from the first resident, because a fresh
            ' enumerator replaces the old one.
            _ResidentEnumerator = _Residents.GetEnumerator
        End Set
    End Property

    Public Property EMTransactions As TransactionList
        Get
            Return _EMTransactions
        End Get
        Set(value As TransactionList)
            _EMTransactions = value
        End Set
    End Property

    Public Property SupervisionTransactions As TransactionList
        Get
            Return _SupervisionTransactions
        End Get
        Set(value As TransactionList)
            _SupervisionTransactions = value
        End Set
    End Property

    Public Property Accounts As AccountList
        Get
            Return _Accounts
        End Get
        Set(value As AccountList)
            _Accounts = value
        End Set
    End Property

    Public Property Title() As String
        Get
            Return _sTitle
        End Get
        Set(ByVal Value As String)
            _sTitle = Value
            ' The title also becomes the document name, not only the header text.
            Document.Name = Value
        End Set
    End Property

    Public Property SubTitle() As String
        Get
            Return _sSubTitle
        End Get
        Set(ByVal Value As String)
            _sSubTitle = Value
        End Set
    End Property


    Public Sub New()
        MyBase.New()

        _Users = New UserList
        _Residents = New FinancialEntityList
        _EMTransactions = New TransactionList
        _SupervisionTransactions = New TransactionList
        _Accounts = New AccountList
        _ResidentCount = 0
        _ResidentBalanceAmount = 0
        _ResidentEMAmount = 0
        _ResidentSupervisionAmount = 0
        _TotalBalanceAmount = 0
        _TotalEMAmount = 0
        _TotalSupervisionAmount = 0
        _iPageNumber = 0

        _sTitle = ""
        _sSubTitle = ""

        'This call is required by the ActiveReports designer.
        InitializeComponent()

    End Sub

    Private Sub PageFooter_Format(sender As Object, e As EventArgs) Handles PageFooter.Format
        ' Counted here rather than in the header, so the page header sees 0 while formatting the
        ' first page and 1 or more afterwards.
        _iPageNumber += 1
        ReportFooterSettings(lblSiteName)
        lblPage.Text = "Page " & _iPageNumber & " of "
        lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString & vbCrLf & Date.Now.ToShortTimeString
    End Sub

    Private Sub rptTransactions_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        ' Resetting on ReportStart keeps page numbers from carrying over if the same instance runs
        ' again.
        _iPageNumber = 0
        FormatHeader(ReportHeader)
        FormatPageFooter(PageFooter)
        FormatPageHeader(PageHeader)
    End Sub

    Private Sub PageHeader_Format(sender As Object, e As EventArgs) Handles PageHeader.Format
        lblTitlePerPage.Text = _sTitle
        ' The first page always shows its header; later pages follow the user's header/footer
        ' option.
        If _iPageNumber = 0 Then
            PageHeader.Visible = True
        Else
            PageHeader.Visible = GlobalSettings.UserOptions.ShowReportHeaderFooter("")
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
        ' Hidden by default so that a Format call with no current resident prints no empty row.
        Me.Detail.Visible = False
        If Not _Resident Is Nothing Then
            Me.Detail.Visible = True
            With _Resident
                txtID.Text = .ResidentIDString
                txtName.Text = .Name
                txtJurisdiction.Text = .Jurisdiction
                txtDistrict.Text = .District
                txtType.Text = .EMType
                Dim assignedUser As User
                ' A missing user separates two cases: ID 0 means nobody was assigned, while any
                ' other ID points to a user not in the list.
                assignedUser = _Users.Find(_Resident.AssignedUserID)
                If Not assignedUser Is Nothing Then
                    txtUserName.Text = assignedUser.UserName
                Else
                    If _Resident.AssignedUserID = 0 Then
                        txtUserName.Text = "NOT ASSIGNED"
                    Else
                        txtUserName.Text = "UNKNOWN"
                    End If
                End If
                txtBalanceAmount.Text = MoneyFormat(_ResidentBalanceAmount)
                txtEMAmount.Text = MoneyFormat(_ResidentEMAmount)
                txtSupervisionAmount.Text = MoneyFormat(_ResidentSupervisionAmount)
                ' Totals grow only when a row is actually formatted, so the footer sums exactly
                ' the residents printed.
                _TotalBalanceAmount += _ResidentBalanceAmount
                _TotalEMAmount += _ResidentEMAmount
                _TotalSupervisionAmount += _ResidentSupervisionAmount
                ' Zeroing here is required because FetchData adds to these fields rather than
                ' assigning them; without it, each resident would include the previous ones'
                ' amounts.
                _ResidentBalanceAmount = 0
                _ResidentEMAmount = 0
                _ResidentSupervisionAmount = 0
                _ResidentCount += 1
            End With

            ' The count is already incremented, so the first resident (count 1) is white, the
            ' second is gray, and so on.
            If _ResidentCount Mod 2 = 0 Then
                Me.Detail.BackColor = Color.FromArgb(220, 220, 220, 220)
            Else
                Me.Detail.BackColor = Color.White
            End If
        End If
    End Sub

    Private Sub rptEMFees_FetchData(sender As Object, eArgs As FetchEventArgs) Handles Me.FetchData
        ' Setting EOF to False tells the report that a record exists; Detail_Format then uses the
        ' _Resident set here.
        If _ResidentEnumerator.MoveNext Then
            eArgs.EOF = False
            _Resident = _ResidentEnumerator.Current

            'Set to a million in case the account is not found or too many accounts are found.  A Million should make it stick out.
            _Accounts.ActivateFilter("EntityID = " & _Resident.EntityID, "", DataViewRowState.CurrentRows)
            ' Only an exact single account match is trusted for the balance; zero or several
            ' matches fall to the marker value.
            If _Accounts.Count = 1 Then
                _ResidentBalanceAmount = _Accounts(0).Balance
            Else
                _ResidentBalanceAmount = 1000000
            End If

            ' Each ActivateFilter call replaces the previous resident's filter, so the enumerator
            ' yields only this resident's rows.
            _EMTransactions.ActivateFilter("PrimaryEntityID = " & _Resident.EntityID, "", DataViewRowState.CurrentRows)
            _TransactionEnumerator = _EMTransactions.GetEnumerator()
            Do While (_TransactionEnumerator.MoveNext())
                _Transaction = _TransactionEnumerator.Current
                ' Each transaction adds its written minus cleared amount. For example, rows (5000,
                ' 2000) and (1000, 1000) add 3000 and 0, for 3000.
                _ResidentEMAmount += _Transaction.WriteAmount - _Transaction.ClrAmount
            Loop

            _SupervisionTransactions.ActivateFilter("PrimaryEntityID = " & _Resident.EntityID, "", DataViewRowState.CurrentRows)
            ' The shared _TransactionEnumerator is reused for the second list; the first loop has
            ' already finished with it.
            _TransactionEnumerator = _SupervisionTransactions.GetEnumerator()
            Do While (_TransactionEnumerator.MoveNext())
                _Transaction = _TransactionEnumerator.Current
                _ResidentSupervisionAmount += _Transaction.WriteAmount - _Transaction.ClrAmount
            Loop
        Else
            ' Clearing _Resident lets any later Detail format hide itself instead of repeating the
            ' last resident.
            eArgs.EOF = True
            _Resident = Nothing
        End If
    End Sub

    Private Sub ReportFooter_Format(sender As Object, e As EventArgs) Handles ReportFooter.Format
        ' Runs after all detail rows, so the count and totals here cover every resident printed.
        lblInmates.Text = CStr(_ResidentCount) & " Total Residents"
        lblTotalBalanceAmount.Text = MoneyFormat(_TotalBalanceAmount)
        lblTotalEMAmount.Text = MoneyFormat(_TotalEMAmount)
        lblTotalSupervisionAmount.Text = MoneyFormat(_TotalSupervisionAmount)
    End Sub

End Class
