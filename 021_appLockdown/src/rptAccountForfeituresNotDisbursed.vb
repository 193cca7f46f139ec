' Builds an ActiveReports section report that prints one detail row per transaction, showing the
' posted date, the formatted amount, and the resident ID and name of the transaction's primary
' entity. Assigning Transactions creates the enumerator that FetchData steps through, so it must
' be assigned before the report runs. Each FetchData call loads the next transaction into
' _Transaction, and Detail_Format then reads it. The page counter is reset in ReportStart and
' advanced in each page footer.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.SectionReportModel

Public Class rptAccountForfeituresNotDisbursed

    Private _Transactions As New libLockdown.TransactionList
    Private _Transaction As libLockdown.Transaction
    ''' <summary>
    ''' Created by the Transactions setter and advanced only by FetchData.
    ''' </summary>
    Private _TransactionEnumerator As libLockdown.TransactionList.TransactionsEnumerator
    Private _tempResidents As New libLockdown.FinancialEntityList

    Private _Shade As Boolean = False
    ''' <summary>
    ''' Zero until the first page footer formats, which lets the page header recognise the first
    ''' page.
    ''' </summary>
    Private _iPageNumber As Long = 0
    Private _sTitle As String = ""
    Private _sSubTitle As String = ""


    Public Property Transactions() As libLockdown.TransactionList
        Set(ByVal Value As libLockdown.TransactionList)
            _Transactions = Value
            ' Reassigning the list restarts the enumeration from its start.
            _TransactionEnumerator = _Transactions.GetEnumerator()
        End Set
        Get
            Return _Transactions
        End Get
    End Property

    Public Property Title() As String

        Set(ByVal Value As String)
            _sTitle = Value
            ' Also used as the generated document's name.
            Me.Document.Name = Value
        End Set
        Get
            Return _sTitle
        End Get
    End Property

    Public Property SubTitle() As String

        Set(ByVal Value As String)
            _sSubTitle = Value
        End Set
        Get
            Return _sSubTitle
        End Get
    End Property

    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter.Format

        ' the first page will increment the page number to 1 (reset in ReportStart event)
        _iPageNumber += 1

        ReportFooterSettings(lblSiteName)

        ' The third footer formatted reads "Page 3 of ".
        lblPage.Text = "Page " & _iPageNumber & " of "
        lblPrintDate.Text = "Printed " & Date.Today.ToShortDateString

    End Sub

    Private Sub rptTransactions_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart

        ' Resetting here makes a rerun of the report number its pages from 1 again.
        _iPageNumber = 0

        FormatHeader(Me.ReportHeader)
        FormatPageFooter(Me.PageFooter)
        FormatPageHeader(Me.PageHeader)

    End Sub

    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format

        ' set readability so we know when to shade the line
        _Shade = False

        ' show the title for the first page when it is the detail information
        lblTitlePerPage.Text = _sTitle

        ' The header formats before the footer's increment, so the count is still 0 on the first
        ' page and the header always shows there. Later pages follow the user option.
        If _iPageNumber = 0 Then
            Me.PageHeader.Visible = True
        Else
            Me.PageHeader.Visible = libLockdown.Globals.GlobalSettings.UserOptions.ShowReportHeaderFooter
        End If

        If _iPageNumber > 0 Then
            Me.lblTitlePerPage.Visible = True
        End If

    End Sub

    Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader.Format

        ' put the title and subtitle in the header area
        lblTitle.Text = _sTitle

        If _sSubTitle.Length > 0 Then
            lblSubTitle.Text = _sSubTitle
            lblSubTitle.Visible = True
        Else
            lblSubTitle.Visible = False
        End If

    End Sub

    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format

        If _Transaction IsNot Nothing Then
            lblDate.Text = _Transaction.DatePosted.ToShortDateString()
            lblAmount.Text = MoneyFormat(_Transaction.WriteAmount)
            ' Looks up the primary entity by its ID, and only the first entity found supplies the
            ' ID and name.
            _tempResidents.DBFind(True, libLockdown.FinancialEntityList.DBFindEnum.EntityID, _Transaction.PrimaryEntityID)
            lblID.Text = _tempResidents(0).ResidentIDString
            lblName.Text = _tempResidents(0).Name
        End If

        ' _Shade is reset in each page header, so row shading restarts at the top of every page.
        Me.Detail.BackColor = GetReportRowColor(Me.Detail, _Shade)
    End Sub

    Private Sub rptTransactions_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData

        ' Setting EOF to True ends the detail rows and clears the current transaction.
        If _TransactionEnumerator.MoveNext Then
            eArgs.EOF = False
            _Transaction = _TransactionEnumerator.Current

        Else
            eArgs.EOF = True
            _Transaction = Nothing
        End If

    End Sub
End Class
