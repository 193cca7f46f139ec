' Builds a report with one detail row per bondsman, listing the total and count of each one's
' non-voided transactions between StartDate and EndDate, followed by grand totals. The report is
' unbound: each FetchData call advances an enumerator over Bondsmen, queries that bondsman's
' transactions and adds the results into per-row and report-wide totals. Detail_Format then prints
' the per-row figures, and ReportFooter_Format prints the grand totals. Bondsmen and both dates
' must be set before the report runs.
Imports GrapeCity.ActiveReports.Document.Section
Imports libLockdown
Imports clDatabase

Public Class rptBondsmanTotals
    Public Property Bondsmen As FinancialEntityList
        Set(value As FinancialEntityList)
            _Bondsmen = value
            ' Sorted by name, so rows come out alphabetically; the enumerator is taken only after
            ' this filter is applied.
            _Bondsmen.ActivateFilter("", "Name ASC", DataViewRowState.CurrentRows)
            _BondsmanEnumerator = _Bondsmen.GetLockedEnumerator
        End Set
        Get
            Return _Bondsmen
        End Get
    End Property
    Private _Bondsmen As FinancialEntityList
    ''' <summary>
    ''' Advanced once per FetchData. ReportStart does not rewind it; only the Bondsmen setter
    ''' creates a new one.
    ''' </summary>
    Private _BondsmanEnumerator As FinancialEntityList.EntityEnumerator
    Private _Bondsman As libLockdown.FinancialEntity

    ''' <summary>
    ''' Per-bondsman figures, cleared at the start of every FetchData.
    ''' </summary>
    Private _BondsmanTotalAmount As Integer
    Private _BondsmanTotalPayments As Integer
    ''' <summary>
    ''' Report-wide sums, cleared only in ReportStart.
    ''' </summary>
    Private _CashTotal As Integer
    Private _BondsTotal As Integer


    Private _iPageNumber As Long = 0
    Private _sTitle As String = ""
    Public Property Title As String
        Set(value As String)
            _sTitle = value
            Me.Document.Name = value
        End Set
        Get
            Return _sTitle
        End Get
    End Property

    Private _sSubTitle As String = ""
    Public Property SubTitle As String
        Set(value As String)
            _sSubTitle = value
        End Set
        Get
            Return _sSubTitle
        End Get
    End Property

    Private _CurrentDate As Date
    Private _StartDate As Date
    Private _EndDate As Date
    Private FooterValues As New Queue


    Public Property StartDate() As Date
        Set(value As Date)
            _StartDate = value
            _CurrentDate = value
        End Set
        Get
            Return _StartDate
        End Get
    End Property

    Public Property EndDate() As Date
        Set(value As Date)
            _EndDate = value
        End Set
        Get
            Return _EndDate
        End Get
    End Property

    Private BondIDs As New Hashtable

    Public Sub New()
        MyBase.New()

        'This call is required by the ActiveReports Designer.
        '------------------------------------------------------
        InitializeComponent()
        '------------------------------------------------------


    End Sub


    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter.Format
        ' The counter rises in the footer, so the header of page 1 still sees 0.
        _iPageNumber += 1
        ReportFooterSettings(Me.lblSiteName)
        Me.lblPage.Text = "Page " & _iPageNumber & " of "
        Me.lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString

    End Sub

    Private Sub rptTransactions_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart
        _iPageNumber = 0
        _CashTotal = 0
        _BondsTotal = 0
    End Sub


    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As EventArgs) Handles PageHeader.Format
        Me.lblTitlePerPage.Text = _sTitle
        ' On page 1 the number is 0, so the per-page title stays hidden under the report header's
        ' title; from page 2 on, it shows.
        If _iPageNumber > 0 Then Me.lblTitlePerPage.Visible = True
    End Sub

    Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As EventArgs) Handles ReportHeader.Format
        Me.lblTitle.Text = _sTitle
        ' An empty subtitle hides its label rather than leaving a blank line.
        If _sSubTitle.Length > 0 Then
            Me.lblSubTitle.Text = _sSubTitle
            Me.lblSubTitle.Visible = True
        Else
            Me.lblSubTitle.Visible = False
        End If

    End Sub

    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        If _Bondsman IsNot Nothing Then
            txtName.Text = _Bondsman.Name
            lblCashDetail.Text = MoneyFormat(_BondsmanTotalAmount)
            txtInfo.Text = _BondsmanTotalPayments
        End If
    End Sub

    Private Sub rptTransactions_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles MyBase.FetchData
        ' Cleared before MoveNext, so the final call that finds no bondsman leaves _Bondsman
        ' Nothing and the figures at zero.
        _BondsmanTotalAmount = 0
        _BondsmanTotalPayments = 0
        _Bondsman = Nothing
        If _BondsmanEnumerator.MoveNext Then
            _Bondsman = _BondsmanEnumerator.Current
            Dim tsTransactions As New TransactionList

            ' Transactions are limited to the StartDate to EndDate range for this entity.
            tsTransactions.DBFind(True, TransactionList.DBFindEnum.ByEntityID_ALL, _Bondsman.EntityID, 0, _StartDate, _EndDate)

            For Each tTransaction In tsTransactions
                ' Voided transactions add nothing. For example, amounts 100, 50 (voided) and 25
                ' give a total of 125 and a count of 2.
                If Not tTransaction.IsVoided Then
                    _BondsmanTotalAmount += tTransaction.WriteAmount
                    _BondsmanTotalPayments += 1
                End If

            Next
            _CashTotal += _BondsmanTotalAmount
            _BondsTotal += _BondsmanTotalPayments

            ' False yields another Detail row; True ends the data, after which the report footer
            ' shows the totals.
            eArgs.EOF = False
        Else
            eArgs.EOF = True
        End If

    End Sub

    Private Sub ReportFooter_Format(sender As Object, e As EventArgs) Handles ReportFooter.Format
        Me.lblTotalCash.Text = MoneyFormat(_CashTotal)
        Me.lblTotalBondCount.Text = _BondsTotal
    End Sub
End Class
