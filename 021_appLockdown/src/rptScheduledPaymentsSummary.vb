' Lays out a summary report of scheduled automatic payments, with one detail row per resident. The
' report pulls its own data: each FetchData call advances a shared index into Residents and ends
' the report once that index passes the list. Detail_Format then fills the row for the resident at
' that index, filtering AutoTransactions by the resident's EntityID. The header and footer
' handlers share a page counter, and ReportStart resets both counters before a run.
Imports libLockdown

Public Class rptScheduledPaymentsSummary

    Public Property Title() As String
        Get
            Return _sTitle
        End Get
        Set(ByVal Value As String)
            _sTitle = Value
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

    Public Property Residents() As libLockdown.FinancialEntityList
        Get
            Return _Residents
        End Get
        Set(Value As FinancialEntityList)
            _Residents = Value
        End Set
    End Property
    Public Property AutoTransactions() As AutoTransactionList
        Get
            Return _AutoTransactions
        End Get
        Set(Value As AutoTransactionList)
            _AutoTransactions = Value
        End Set
    End Property

    Private _AutoTransactions As New AutoTransactionList
    Private _Residents As New FinancialEntityList
    ''' <summary>
    ''' The index starts at -1 so that the first FetchData call moves it to 0, the first resident.
    ''' </summary>
    Private _iIndex As Long = -1
    Private _iPageNumber As Long = 0

    Private _sTitle As String = ""
    Private _sSubTitle As String = ""

    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter.Format
        ' The counter goes up as each footer is formatted, so a page's header, which is formatted
        ' earlier, still sees the count from the pages before it.
        _iPageNumber += 1
        ReportFooterSettings(lblSiteName)
        lblPage.Text = "Page " & _iPageNumber & " of "
        lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString()
    End Sub
    Private Sub rptTransactions_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        ' Resetting here lets the same report instance run again from the first resident and page
        ' 1.
        _iIndex = -1
        _iPageNumber = 0
    End Sub
    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format
        lblTitlePerPage.Text = _sTitle
        ' On page 1 the counter is still 0, so the per-page title is only made visible from page 2
        ' on, and nothing here hides it again.
        If _iPageNumber > 0 Then
            lblTitlePerPage.Visible = True
        End If
    End Sub

    Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader.Format
        lblTitle.Text = _sTitle
        ' An empty subtitle hides its label instead of leaving a blank line.
        If _sSubTitle.Length > 0 Then
            lblSubtitle.Text = _sSubTitle
            lblSubtitle.Visible = True
        Else
            lblSubtitle.Visible = False
        End If
    End Sub
    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        If _Residents.Count > _iIndex Then
            'Customer Name
            lblResID.Text = _Residents(CInt(_iIndex)).ResidentIDString
            lblResName.Text = _Residents(CInt(_iIndex)).Name
            ' The loop below reads the list after it has been filtered to this resident's
            ' EntityID.
            _AutoTransactions.ActivateFilter("EntityID = " & _Residents(CInt(_iIndex)).EntityID, "", System.Data.DataViewRowState.CurrentRows)
            ' The same controls are reused for every detail row, so each row starts from empty
            ' text.
            txtFundName.Text = ""
            txtStartDate.Text = ""
            txtEndDate.Text = ""

            For i As Integer = 0 To _AutoTransactions.Count - 1
                ' Long fund names are cut to their first 19 characters, so a 25-character name
                ' shows only 19.
                If Globals.GlobalSettings.SiteFunds.Find(_AutoTransactions(i).SecEntityID).Name.Length > 19 Then
                    txtFundName.Text += Globals.GlobalSettings.SiteFunds.Find(_AutoTransactions(i).SecEntityID).Name.Substring(0, 19)
                Else
                    txtFundName.Text += Globals.GlobalSettings.SiteFunds.Find(_AutoTransactions(i).SecEntityID).Name
                End If
                txtStartDate.Text &= _AutoTransactions(i).DateStart
                txtEndDate.Text &= _AutoTransactions(i).DateEnd
                ' A line break goes between entries but not after the last one, so the three
                ' columns line up line by line. For example, three transactions give two breaks in
                ' each column.
                If i < _AutoTransactions.Count - 1 Then
                    txtFundName.Text += vbCrLf
                    txtStartDate.Text += vbCrLf
                    txtEndDate.Text += vbCrLf
                End If
            Next
        End If
    End Sub

    Private Sub rptTransactions_FetchData(ByVal sender As Object, ByVal eArgs As FetchEventArgs) Handles Me.FetchData
        _iIndex += 1
        ' With 2 residents, indices 0 and 1 produce rows, and index 2 sets EOF.
        If _Residents.Count > _iIndex Then
            eArgs.EOF = False
        Else
            eArgs.EOF = True
        End If
    End Sub


End Class
