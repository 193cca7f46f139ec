' Lists each resident's transactions in an ActiveReports section report. FetchData walks the
' residents and, for each one, filters the shared transaction list to rows naming that resident in
' any of three entity columns, then hands those rows out one at a time. Detail_Format renders the
' current resident and transaction pair. The header and footer events show the title, the subtitle
' and a running page number. FetchData depends on the enumerator that the Residents setter
' creates.
Option Explicit On

Public Class rptResTransList
    Private _Resident As libLockdown.FinancialEntity
    Private _Residents As New libLockdown.FinancialEntityList
    Private _Transaction As libLockdown.Transaction
    Private _Transactions As New libLockdown.TransactionList
    Private _ResidentsEnumerator As libLockdown.FinancialEntityList.EntityEnumerator
    Private _TransactionsEnumerator As libLockdown.TransactionList.TransactionsEnumerator
    Private _iPageNumber As Long = 0
    Private _sTitle As String = ""
    Private _sSubTitle As String = ""

    Property Title() As String
        Get
            Return _sTitle
        End Get
        Set(value As String)
            _sTitle = value
        End Set
    End Property

    Property SubTitle() As String
        Get
            Return _sSubTitle
        End Get
        Set(value As String)
            _sSubTitle = value
        End Set
    End Property

    Property Residents() As libLockdown.FinancialEntityList
        Get
            Return _Residents
        End Get
        Set(value As libLockdown.FinancialEntityList)
            _Residents = value
            ' The enumerator is taken when the list is assigned, so assigning a new list also
            ' restarts resident iteration.
            _ResidentsEnumerator = _Residents.GetLockedEnumerator
        End Set
    End Property

    Property Transactions() As libLockdown.TransactionList
        Get
            Return _Transactions
        End Get
        Set(value As libLockdown.TransactionList)
            _Transactions = value
        End Set
    End Property

    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter.Format

            ' The counter rises in the footer, so the page header on page N still sees N-1.
            _iPageNumber += 1

            Call ReportFooterSettings(lblSiteName)

            ' The text ends at "of " with no total filled in by this code.
            lblPage.Text = "Page " & _iPageNumber & " of "
            lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString

    End Sub

    Private Sub rptTransactions_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        ' Resetting here makes a rerun of the report number its pages from 1 again.
        _iPageNumber = 0
    End Sub
    Private Sub PageHeader_Format(sender As Object, e As EventArgs) Handles PageHeader.Format
        lblTitlePerPage.Text = _sTitle
        ' The counter is 0 only before the first footer, so the per-page title becomes visible
        ' from page 2 on.
        If (_iPageNumber > 0) Then
            lblTitlePerPage.Visible = True
        End If
    End Sub
    Private Sub ReportHeader_Format(sender As Object, e As EventArgs) Handles ReportHeader.Format

        lblTitle.Text = _sTitle
        If (_sSubTitle.Length > 0) Then
            lblSubtitle.Text = _sSubTitle
            lblSubtitle.Visible = True
        Else
            lblSubtitle.Visible = False
        End If

    End Sub

    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format

        ' Both values are cleared once the data runs out, which leaves the labels as they were.
        If (Not _Resident Is Nothing) And (Not _Transaction Is Nothing) Then
            lblID.Text = _Resident.ResidentIDString
            txtName.Text = _Resident.Name

            lblType.Text = _Transaction.DisplayType(_Resident)

            txtComment.Text = _Transaction.DisplayComment(_Resident.EntityID)
            lblAmount.Text = _Transaction.DisplayAdjustAmount(_Resident)

            ' For site-to-restricted moves, SecEntityID is looked up first in the site funds and
            ' then in the bond funds. A found fund's name is prefixed, giving "FundName: comment".
            If (_Transaction.Type = libLockdown.Transaction.TransactionType.SITE_TO_RESTRICTED) Then
                Dim fund As Object

                fund = libLockdown.Globals.GlobalSettings.SiteFunds.Find(_Transaction.SecEntityID)
                If (fund Is Nothing) Then
                    fund = libLockdown.Globals.GlobalSettings.BondFunds.Find(_Transaction.SecEntityID)
                End If
                If (Not fund Is Nothing) Then
                    txtComment.Text = fund.name & ": " & txtComment.Text
                End If
            End If

        End If

    End Sub

    Private Sub rptTransactions_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        Dim bFound As Boolean

        ' While the current resident still has filtered transactions, each call returns the next
        ' one.
        If (Not _TransactionsEnumerator Is Nothing AndAlso _TransactionsEnumerator.MoveNext()) Then

            _Transaction = _TransactionsEnumerator.Current

            eArgs.EOF = False

        ElseIf _ResidentsEnumerator.MoveNext Then

            bFound = False
            eArgs.EOF = False
            ' Residents with no matching transactions are skipped. EOF is set only when the
            ' resident list runs out.
            While (bFound = False And eArgs.EOF = False)

                _Resident = _ResidentsEnumerator.Current

                ' For EntityID 42 the filter reads "PrimaryEntityID = 42 OR SecEntityID = 42 OR
                ' ThirdEntityID = 42", sorted oldest posting first.
                _Transactions.ActivateFilter("PrimaryEntityID = " & _Resident.EntityID _
                    & " OR SecEntityID = " & _Resident.EntityID _
                    & " OR ThirdEntityID = " & _Resident.EntityID, "DatePosted ASC", DataViewRowState.CurrentRows)

                ' The Transactions property returns the same object as _Transactions, so this
                ' checks the list just filtered.
                If Transactions.Count > 0 Then
                    bFound = True

                    ' A fresh enumerator is built over the filtered rows and advanced once, so the
                    ' first row is printed on this call.
                    _TransactionsEnumerator = _Transactions.GetLockedEnumerator
                    _TransactionsEnumerator.MoveNext()
                    _Transaction = _TransactionsEnumerator.Current
                    eArgs.EOF = False
                Else
                    If Not _ResidentsEnumerator.MoveNext Then
                        eArgs.EOF = True
                    End If

                End If

            End While
        Else 'no transaction to print
            ' Clearing both makes Detail_Format skip the trailing call.
            _Resident = Nothing
            _Transaction = Nothing
            eArgs.EOF = True

        End If

    End Sub


End Class
