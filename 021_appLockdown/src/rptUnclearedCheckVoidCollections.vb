' Builds a report listing the child void transactions that belong to one combined void of
' uncleared checks. Setting UnclearedCheckVoid loads the child voids, the original checks they
' point to and their primary entities, and opens an enumerator over the child voids. This must
' happen before the report runs. FetchData advances that enumerator one row at a time, and
' Detail_Format looks up each row's check and entity and adds its amount to a running total, which
' the report footer prints.
Imports libLockdown

Public Class rptUnclearedCheckVoidCollections

#Region "Private variables"
    Private _ComboVoid As Transaction
    Private _Transaction As Transaction
    Private _Entities As New FinancialEntityList
    Private _ChildVoids As New TransactionList
    Private _Checks As New TransactionList
    Private _TransactionEnumerator As TransactionList.TransactionsEnumerator
    ''' <summary>
    ''' Running total of the voids' WriteAmount values; only Detail_Format adds to it.
    ''' </summary>
    Private _TotalAmount As Long
    ''' <summary>
    ''' Counted up in the page footer, so it is 0 while the first page header formats and 1 or more
    ''' on later pages.
    ''' </summary>
    Private _iPageNumber As Long = 0
    Private _sTitle As String = ""
    Private _sSubTitle As String = ""
#End Region

#Region "Properties"
    Public Property UnclearedCheckVoid As Transaction
        Get
            Return _ComboVoid
        End Get
        Set(value As Transaction)
            _ComboVoid = value
            ' Child voids are the transactions whose original transaction ID is this void's ID.
            ' The checks and entities below are found from IDs collected from this list, so this
            ' find has to come first.
            _ChildVoids.DBFind(True, TransactionList.DBFindEnum.TransactionsByOrigTransactionID, _ComboVoid.TransactionID)

            ' FetchData walks this enumerator, so the report depends on this property being set
            ' first.
            _TransactionEnumerator = _ChildVoids.GetLockedEnumerator
            _Checks.DBFind(True, TransactionList.DBFindEnum.TransactionIDInList, _ChildVoids.BuildOrigTransactionIDList)

            _Entities.DBFind(True, FinancialEntityList.DBFindEnum.EntityIDList, _ChildVoids.BuildPrimaryEntityIDList)

        End Set
    End Property
    Public Property Title As String
        Get
            Return _sTitle
        End Get
        Set(value As String)
            _sTitle = value
            ' Also names the report document.
            Document.Name = value
        End Set
    End Property
    Public Property SubTitle As String
        Get
            Return _sSubTitle
        End Get
        Set(value As String)
            _sSubTitle = value
        End Set
    End Property
#End Region

#Region "Print Report"
    Public Sub New()
        '
        ' This call is required by the Windows Form Designer.
        '
        InitializeComponent()

    End Sub

    Private Sub PageFooter_Format(sender As Object, e As EventArgs) Handles PageFooter.Format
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
        If _iPageNumber = 0 Then
            ' only on the first page do we show the report header
            PageHeader.Visible = True
        Else
            ' on subsequent pages we show the report page header only if the option is set
            PageHeader.Visible = Globals.GlobalSettings.UserOptions.ShowReportHeaderFooter
        End If
        If _iPageNumber > 0 Then
            ' only new pages (after the first page) after the report header
            lblTitlePerPage.Visible = True
        End If

    End Sub
    Private Sub ReportHeader_Format(sender As Object, e As EventArgs) Handles ReportHeader.Format
        lblTitle.Text = _sTitle
        ' An empty subtitle hides the label rather than leaving a blank line.
        If _sSubTitle.Length > 0 Then
            lblSubTitle.Text = _sSubTitle
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False
        End If
    End Sub
    Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format
        Dim iAmount As Int64
        Dim oEntity As FinancialEntity

        ' FetchData sets this to Nothing after the last row, and then no label is touched.
        If _Transaction IsNot Nothing Then
            ' Both lookups use lists loaded with UnclearedCheckVoid, and their results are used
            ' directly, so every child void's entity and original check must be in those lists.
            oEntity = _Entities.Find(_Transaction.PrimaryEntityID)
            Dim orig As Transaction = _Checks.Find(_Transaction.OrigTransactionID)
            ' Residents show their resident ID string; other entities show their name.
            If oEntity.EntityGroup = FinancialEntity.EntityGroupEnum.Resident Then
                lblAccount.Text = oEntity.ResidentIDString
            Else
                lblAccount.Text = oEntity.Name
            End If
            ' Date, payee and number come from the original check, while the amount comes from the
            ' void itself.
            lblDate.Text = orig.DatePosted.ToShortDateString
            txtComment.Text = orig.PayableTo
            lblNumber.Visible = True
            lblNumber.Text = orig.DisplayCheckNumber
            iAmount = _Transaction.WriteAmount
            ' For example, rows of 1500 and 2500 leave 4000 for the report footer.
            _TotalAmount += iAmount
            lblAmount.Text = MoneyFormat(iAmount)
        End If
    End Sub
    Private Sub rptTransactions_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData

        If _TransactionEnumerator.MoveNext() Then
            ' EOF False tells ActiveReports a record exists and the Detail band formats; True ends
            ' the detail rows.
            eArgs.EOF = False
            _Transaction = _TransactionEnumerator.Current
        Else
            eArgs.EOF = True
            _Transaction = Nothing
        End If

    End Sub
    Private Sub ReportFooter_Format(sender As Object, e As EventArgs) Handles ReportFooter.Format
        ' The footer formats after all detail rows, so the total covers every row.
        lblTotalAmount.Text = MoneyFormat(_TotalAmount)
    End Sub
#End Region
End Class
