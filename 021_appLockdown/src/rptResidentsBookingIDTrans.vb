' Builds an ActiveReports section report that shows each resident's transactions in a subreport
' and totals residents and transactions in the report footer. The Residents setter creates the
' enumerator that FetchData advances once per detail record. FetchData also filters the shared
' transaction list to the current resident, and Detail_Format then hands that filtered list to a
' new subreport or hides the row when it is empty. Residents must be assigned before the report
' runs, because the enumerator is only created in its setter.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document
Imports GrapeCity.ActiveReports.Aggregates
Imports libLockdown

Public Class rptResidentsBookingIDTrans

    Private _Transactions As New TransactionList
    Private _Residents As New FinancialEntityList
    Private _Resident As FinancialEntity
    ''' <summary>
    ''' Created in the Residents setter and advanced once per record by FetchData.
    ''' </summary>
    Private _ResidentEnumerator As FinancialEntityList.EntityEnumerator

    Private _TotalTrans As Long
    Private _TotalResidents As Long

    Public StartDate As Date
    Public EndDate As Date

    Private _iPageNumber As Long = 0
    Private _sTitle As String = ""
    Private _sSubTitle As String = ""

    Public Property Residents As FinancialEntityList
        Get
            Return _Residents
        End Get
        Set(value As FinancialEntityList)
            _Residents = value
            ' Assigning a new list restarts enumeration from its first resident.
            _ResidentEnumerator = _Residents.GetEnumerator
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

    Public Property Title As String
        Get
            Return _sTitle
        End Get
        Set(value As String)
            _sTitle = value
            ' The generated document takes the title as its name too.
            Me.Document.Name = value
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


    Private Sub rptResidentsBookingIDTrans_ReportStart(sender As Object, e As System.EventArgs) Handles Me.ReportStart
        ' Resetting here lets a re-run restart the page count and totals from zero.
        _iPageNumber = 0
        _TotalTrans = 0
        _TotalResidents = 0

        FormatHeader(ReportHeader)

        FormatPageFooter(PageFooter)
        FormatPageHeader(PageHeader)
    End Sub

    Private Sub ReportHeader_Format(sender As Object, e As System.EventArgs) Handles ReportHeader.Format

        lblTitle.Text = _sTitle
        If (_sSubTitle.Length > 0) Then
            lblSubTitle.Text = _sSubTitle
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False
        End If

    End Sub

    Private Sub PageHeader_Format(sender As Object, e As System.EventArgs) Handles PageHeader.Format

        lblTitlePerPage.Text = _sTitle

        ' The header always shows on the first page, and later pages follow the user option; page
        ' 1's header sees 0 because the footer's increment comes after it.
        If (_iPageNumber = 0) Then
            PageHeader.Visible = True
        Else
            PageHeader.Visible = Globals.GlobalSettings.UserOptions.ShowReportHeaderFooter()
        End If

        If (_iPageNumber > 0) Then
            lblTitlePerPage.Visible = True
        End If

    End Sub

    Private Sub PageFooter_Format(sender As Object, e As System.EventArgs) Handles PageFooter.Format

        ' The footer formats once per page, so the page counter is kept here: page 1's footer sets
        ' 1, page 2's header then sees 1.
        _iPageNumber += 1

        ReportFooterSettings(lblSiteName)

        lblPage.Text = "Page " & _iPageNumber & " of "
        lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString()

    End Sub

    Private Sub Detail_Format(sender As Object, e As System.EventArgs) Handles Detail.Format
        'check trans collection in srpt if it is empty, if empty then hide details
        Detail.Visible = False
        If (_Resident IsNot Nothing) Then
            Detail.Visible = True
            ' Count is taken from the list after FetchData filtered it, so a resident with 4
            ' matching rows adds 4 to the total and 1 to the resident count.
            If _Transactions.Count > 0 Then
                _TotalTrans += _Transactions.Count
                _TotalResidents += 1
                ' Each shown resident gets its own subreport instance sharing the filtered list.
                Dim srpt As New srptResidentsBookingIDTrans
                srpt.Transactions = _Transactions
                srpt.Resident = _Resident

                SubReport1.Report = srpt
            Else
                Detail.Visible = False
            End If
        End If

    End Sub

    Private Sub ReportFooter_Format(sender As Object, e As System.EventArgs) Handles ReportFooter.Format

        lblTotalResidents.Text = "Total Residents: " & _TotalResidents
        lblTransactionCount.Text = "Total Transactions: " & _TotalTrans

    End Sub


    ''' <summary>
    ''' Runs before each detail record, choosing which resident Detail_Format will show.
    ''' </summary>
    Private Sub rptResidentsBookingIDTrans_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData

        'filter out the transactions to all except for this resident 
        _Transactions.DeactivateFilter()

        'move to next resident
        If _ResidentEnumerator.MoveNext Then
            eArgs.EOF = False
            _Resident = _ResidentEnumerator.Current
        Else
            ' EOF ends the record loop, and clearing the resident keeps the filter from being
            ' applied.
            eArgs.EOF = True
            _Resident = Nothing
        End If

        'filter by current resident (financialEntityID)
        If Not _Resident Is Nothing Then
            ' Keeps only rows whose PrimaryEntityID equals the resident's EntityID, compared as a
            ' quoted string.
            _Transactions.ActivateFilter("PrimaryEntityID = '" & _Resident.EntityID & "'", "", System.Data.DataViewRowState.CurrentRows)
        End If

    End Sub
End Class
