' Builds a section report listing each resident with the negated sum of their transaction
' adjustments, then a grand total and a resident count. The caller assigns Residents and
' Transactions before the report runs. FetchData steps the residents enumerator one entity per
' record, filters Transactions to that entity and adds to the per-resident and report totals.
' Detail_Format and ReportFooter_Format read those totals. ReportStart resets the counters and the
' page number that the page header and footer events share.
Imports GrapeCity.ActiveReports
Imports libLockdown

Public Class rptCollectionsSummary
    Inherits SectionReport

    Dim _Residents As FinancialEntityList
    Public Property Residents As FinancialEntityList
        Get
            Return _Residents
        End Get
        Set(value As FinancialEntityList)
            _Residents = value
            ' Assigning the list sorts it by SSN and takes the enumerator that FetchData walks, so
            ' this must be set before the report runs; assigning it again restarts the walk.
            _Residents.ActivateFilter("", "SSN ASC", DataViewRowState.CurrentRows)
            _ResidentsEnumerator = _Residents.GetLockedEnumerator()
        End Set
    End Property

    ''' <summary>
    ''' _Resident and _ResidentTotal hold the record loaded by the latest FetchData, which
    ''' Detail_Format then displays.
    ''' </summary>
    Dim _Resident As FinancialEntity
    Dim _ResidentTotal As Integer

    Dim _Transactions As TransactionList
    Public Property Transactions As TransactionList
        Get
            Transactions = _Transactions
        End Get
        Set(value As TransactionList)
            _Transactions = value
        End Set
    End Property

    Dim _ReportTotal As Integer
    Dim _TotalResidents As Integer

    Dim _ResidentsEnumerator As FinancialEntityList.EntityEnumerator

    Dim _Shade As Boolean = False

    Dim _iPageNumber As Long = 0

    Dim _sTitle As String = ""
    Public Property Title As String
        Get
            Return _sTitle
        End Get
        Set(value As String)
            _sTitle = value
            Document.Name = value
        End Set
    End Property
    Dim _sSubTitle As String = ""
    Public Property SubTitle As String
        Get
            Return _sSubTitle
        End Get
        Set(value As String)
            _sSubTitle = value
        End Set
    End Property

    Public Sub New()
        ' This call is required by the ActiveReports designer.
        InitializeComponent()
    End Sub

    Private Sub PageFooter_Format(sender As Object, e As EventArgs) Handles PageFooter.Format
        ' The header of a page formats before its footer, so PageHeader_Format still sees zero
        ' here on the first page.
        _iPageNumber += 1

        ReportFooterSettings(lblSiteName)

        lblPage.Text = "Page " & _iPageNumber & " of "
        lblPrintDate.Text = "Printed " & DateTime.Today.ToShortDateString
    End Sub

    Private Sub rptTransactions_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        _iPageNumber = 0
        lblTitlePerPage.Visible = False
        _ReportTotal = 0
        _TotalResidents = 0

        FormatHeader(ReportHeader)
        FormatPageFooter(Me.PageFooter)
        FormatPageHeader(Me.PageHeader)
    End Sub

    Private Sub PageHeader_Format(sender As Object, e As EventArgs) Handles PageHeader.Format
        _Shade = False

        ' set the title per page
        lblTitlePerPage.Text = _sTitle

        ' The first page always shows the page header, while later pages follow the user option;
        ' the per-page title appears only from the second page on.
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
        ' set the title
        lblTitle.Text = _sTitle

        If _sSubTitle.Length > 0 Then
            lblSubTitle.Text = _sSubTitle
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False
        End If


    End Sub
    Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format
        If _Resident IsNot Nothing Then
            ' Non-resident entities and residents whose total is zero still arrive as records but
            ' are hidden and left out of _TotalResidents; negative totals are shown.
            If _Resident.EntityGroup <> FinancialEntity.EntityGroupEnum.Resident OrElse _ResidentTotal = 0 Then
                Detail.Visible = False
            Else
                _TotalResidents += 1
                Detail.Visible = True
                lblID.Text = _Resident.ResidentIDString
                txtAccountName.Text = _Resident.DisplayName
                lblResidentTotal.Text = MoneyFormat(_ResidentTotal)
            End If
            ' The row colour is set even for hidden rows, using _Shade, which the page header
            ' resets on each page.
            Detail.BackColor = GetReportRowColor(Detail, _Shade)
        End If
    End Sub
    Private Sub rptTransactions_FetchData(sender As Object, eArgs As FetchEventArgs) Handles Me.FetchData
        If _ResidentsEnumerator IsNot Nothing AndAlso _ResidentsEnumerator.MoveNext() Then
            _Resident = _ResidentsEnumerator.Current

            _ResidentTotal = 0

            If _Resident.EntityGroup = FinancialEntity.EntityGroupEnum.Resident Then
                ' The filter matches transactions where the resident is either the primary or the
                ' secondary entity.
                _Transactions.ActivateFilter("PrimaryEntityID = " & _Resident.EntityID & " OR SecEntityID = " & _Resident.EntityID, "", DataViewRowState.CurrentRows)
                For Each row In _Transactions
                    ' Each amount is sign-flipped into both totals; adjustments of -50 and 20 give
                    ' a resident total of 50 - 20 = 30.
                    _ResidentTotal += row.AdjustAmount(_Resident) * -1
                    _ReportTotal += row.AdjustAmount(_Resident) * -1
                Next
            End If

            ' Non-residents still return a record here, so iteration continues past them.
            eArgs.EOF = False
        Else
            ' Clearing the fields at the end keeps a trailing Detail_Format from showing stale
            ' data.
            _Resident = Nothing
            _ResidentTotal = 0
            eArgs.EOF = True
        End If
    End Sub

    Private Sub ReportFooter_Format(sender As Object, e As EventArgs) Handles ReportFooter.Format
        ' These totals are complete only because the footer formats after the last FetchData.
        lblTotalCollect.Text = MoneyFormat(_ReportTotal)
        lblItems.Text = "Total Residents: " & _TotalResidents
    End Sub
End Class
