' Renders a resident's installment payment schedule as a section report. Setting Installments
' creates the enumerator that FetchData advances, one installment per detail row, and clears the
' running totals. Detail_Format shows each installment and adds it to the count, amount and day
' totals that ReportFooter_Format prints at the end. The page footer counts pages, and the page
' header uses that count to tell the first page from later ones. Installments must be assigned
' before the report runs.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.SectionReportModel

Imports libLockdown

Public Class rptResPaymentSched
    Inherits GrapeCity.ActiveReports.SectionReport

    Public _Installments As New ArrayList
    Private _Installment As AutoTransactionInstallment
    Private _InstallmentEnumerator As IEnumerator
    Private _TotalPayments As Integer
    Private _TotalAmount As Long
    Private _TotalDays As Long
    Private _Resident As FinancialEntity
    Private _iPageNumber As Long = 0
    Private _sTitle As String = ""
    Private _sSubTitle As String = ""

#Region "Custom Objects"

    Public Property Resident As FinancialEntity
        Get
            Return _Resident
        End Get
        Set(value As FinancialEntity)
            _Resident = value
        End Set
    End Property

    Public Property Installments As ArrayList
        Get
            Return _Installments
        End Get
        Set(Value As ArrayList)
            ' Assigning a list restarts enumeration and zeroes the totals, so totals come only
            ' from rows formatted after this point.
            _Installments = Value
            _InstallmentEnumerator = _Installments.GetEnumerator
            _TotalPayments = 0
            _TotalAmount = 0
            _TotalDays = 0
        End Set
    End Property

    Public Property Title() As String
        Get
            Title = _sTitle
        End Get
        Set(ByVal Value As String)
            _sTitle = Value
            ' Also names the generated document after the title.
            Document.Name = Value
        End Set
    End Property

    Public Property SubTitle() As String
        Get
            SubTitle = _sSubTitle
        End Get
        Set(ByVal Value As String)
            _sSubTitle = Value
        End Set
    End Property
#End Region

    Public Sub New()
        MyBase.New()
        'This call is required by the designer.
        InitializeComponent()
    End Sub

    Private Sub PageFooter_Format(sender As Object, e As System.EventArgs) Handles PageFooter.Format
        ' The page count changes only here, so it is still zero while the first page header is
        ' formatted.
        _iPageNumber += 1

        Call ReportFooterSettings(lblSiteName)
        lblPage.Text = "Page " & _iPageNumber & " of "

        lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString

    End Sub

    Private Sub rptTransactions_ReportStart(ByVal sender As Object, ByVal eArgs As System.EventArgs) Handles Me.ReportStart

        _iPageNumber = 0

        Call FormatHeader(Me.ReportHeader)
        Call FormatPageFooter(Me.PageFooter)
        Call FormatPageHeader(Me.PageHeader)
    End Sub

    Private Sub PageHeader_Format(ByVal sender As Object, ByVal eArgs As System.EventArgs) Handles PageHeader.Format
        lblTitlePerPage.Text = _sTitle

        ' The first page header always prints, and later ones follow the user option for report
        ' header and footer.
        If _iPageNumber = 0 Then
            Me.PageHeader.Visible = True
        Else
            PageHeader.Visible = Globals.GlobalSettings.UserOptions.ShowReportHeaderFooter
        End If

        ' The report header already carries the title on page one, so the per-page title appears
        ' only from page two on.
        If _iPageNumber > 0 Then
            lblTitlePerPage.Visible = True
        Else
            lblTitlePerPage.Visible = False
        End If

    End Sub


    Private Sub ReportHeader_Format(ByVal sender As Object, ByVal eArgs As System.EventArgs) Handles ReportHeader.Format
        lblTitle.Text = _sTitle
        If _sSubTitle.Length > 0 Then
            lblSubTitle.Text = _sSubTitle
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False
        End If

        If _Resident IsNot Nothing Then
            txtResName.Text = _Resident.DisplayName
            txtResLocation.Text = _Resident.DisplayLocation
        End If
    End Sub

    Private Sub Detail_Format(ByVal sender As Object, ByVal eArgs As System.EventArgs) Handles Detail.Format
        ' After the last fetch this is Nothing, so no labels or totals change.
        If _Installment IsNot Nothing Then
            Me.lblDate.Text = _Installment.DueDate.ToShortDateString
            Me.lblAmount.Text = MoneyFormat(_Installment.Amount)
            Me.lblDays.Text = _Installment.Days
            ' For example, installments of 100 over 30 days and 250 over 31 days leave totals of
            ' 350, 2 payments and 61 days, with rows labelled 1 and 2.
            _TotalDays += _Installment.Days
            _TotalPayments += 1
            _TotalAmount += _Installment.Amount
            Me.lblPayment.Text = _TotalPayments
        End If
    End Sub

    Private Sub rptTransactions_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        If _InstallmentEnumerator.MoveNext Then
            eArgs.EOF = False
            _Installment = _InstallmentEnumerator.Current
        Else
            ' EOF ends the detail rows, and clearing _Installment stops Detail_Format from reusing
            ' the last one.
            eArgs.EOF = True
            _Installment = Nothing
        End If
    End Sub

    Private Sub ReportFooter_Format(ByVal sender As Object, ByVal eArgs As EventArgs) Handles ReportFooter.Format
        ' Formatted after every detail row, so these are totals over the whole list.
        lblTotalAmount.Text = MoneyFormat(_TotalAmount)
        lblTotalPayments.Text = _TotalPayments & " installments"
        lblTotalDays.Text = _TotalDays
    End Sub
End Class
